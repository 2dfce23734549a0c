''' <summary>
''' Holds a newly generated client id and its Base64-encoded client secret.
''' </summary>
Public Class KeyResultDTO
    Public Property CCLIENT_ID As String
    Public Property CCLIENT_SECRET As String
End Class
