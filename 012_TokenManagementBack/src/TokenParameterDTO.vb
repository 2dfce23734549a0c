''' <summary>
''' Credentials a caller presents for validation, along with the customer id used to find the stored
''' record.
''' </summary>
Public Class TokenParameterDTO
    Public Property CCUSTOMER_ID As String
    Public Property CLIENT_ID As String
    Public Property CLIENT_SECRET As String
End Class
