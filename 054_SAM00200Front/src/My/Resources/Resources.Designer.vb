Namespace My.Resources
    ''' <summary>
    ''' The part's own resources: Template_LOB, the empty upload workbook (sheet LOB, header row
    ''' CLOB_CODE, CLOB_NAME) that SAM00210 saves for the user, embedded as Template_LOB.xls.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property Template_LOB As Byte()
            Get
                Using loStream = GetType(Resources).Assembly.GetManifestResourceStream("SAM00200Front.Template_LOB.xls"), loCopy As New IO.MemoryStream
                    loStream.CopyTo(loCopy)
                    Return loCopy.ToArray()
                End Using
            End Get
        End Property
    End Module
End Namespace
