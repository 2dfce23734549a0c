''' <summary>
''' Plain holder of customer id, client id and client secret strings.
''' </summary>
Public Class R_PublicTokenParameterDTO

    Public Property CCUSTOMER_ID As String
    Public Property CLIENT_ID As String
    Public Property CLIENT_SECRET As String

End Class
