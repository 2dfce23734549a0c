''' <summary>
''' Lookup result returned without the secret.
''' </summary>
Public Class PublicAPIInfoResultDTO
    Public Property CLIENT_ID As String
    Public Property CCUSTOMER_ID As String
    Public Property CAPPLICATION_ID As String
End Class
''' <summary>
''' Stored record as read from the database, including its secret in CPUBLIC_KEY.
''' </summary>
Public Class PublicTokenValidationResultDTO
    Public Property CLIENT_ID As String
    Public Property CCUSTOMER_ID As String
    Public Property CAPPLICATION_ID As String
    Public Property CPUBLIC_KEY As String
End Class
