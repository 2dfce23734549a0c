''' <summary>
''' Pairs a company ID with its name as plain properties, with no logic.
''' </summary>
Public Class SAM01600DTO
    Public Property CCOMPANY_ID As String
    Public Property CCOMPANY_NAME As String

End Class
