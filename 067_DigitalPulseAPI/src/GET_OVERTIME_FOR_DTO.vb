''' <summary>
''' Pairs a code with its display name as two plain strings.
''' </summary>
Public Class GET_OVERTIME_FOR_DTO
    Public Property CCODE As String
    Public Property CNAME As String
End Class
