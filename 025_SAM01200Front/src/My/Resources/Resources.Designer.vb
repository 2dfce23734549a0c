Namespace My.Resources
    ''' <summary>
    ''' The part's own resources: Template_USER, the empty upload workbook of MultipleUser (sheet USER,
    ''' header row CUSER_ID, CUSER_NAME, CPOSITION, CEMAIL_ADDRESS, CCULTURE_ID), embedded as
    ''' Template_USER.xls (Office Open XML content, which the Excel reader detects).
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property Template_USER As Byte()
            Get
                Using loStream = GetType(Resources).Assembly.GetManifestResourceStream("SAM01200Front.Template_USER.xls"), loCopy As New IO.MemoryStream
                    loStream.CopyTo(loCopy)
                    Return loCopy.ToArray()
                End Using
            End Get
        End Property
    End Module
End Namespace
