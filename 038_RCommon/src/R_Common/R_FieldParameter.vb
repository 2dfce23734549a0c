Namespace R_Common
    ''' <summary>
    ''' One column of a fixed-width text file for R_Text: FieldLength characters, read into
    ''' FieldType; Order sets the column's place.
    ''' </summary>
    Public Class R_FixedLengthFieldParameter
        Public Property FieldName As String
        Public Property FieldLength As Integer
        Public Property FieldType As Type = GetType(String)
        Public Property Order As Integer
    End Class

    ''' <summary>
    ''' One column of a delimited text file for R_Text; IsFieldQuoted reads and writes the value
    ''' inside double quotes.
    ''' </summary>
    Public Class R_DelimiterFieldParameter
        Public Property FieldName As String
        Public Property FieldType As Type = GetType(String)
        Public Property IsFieldQuoted As Boolean
        Public Property Order As Integer
    End Class
End Namespace
