''' <summary>
''' Plain record of one license: string company, server, code and mode values, plus integer
''' NLICENSEE and NTIMEOUT values.
''' </summary>
Public Class LicenseDTO
    Public Property CCOMPANY_ID As String
    Public Property CSERVER_UID As String
    Public Property CLICENSE_CODE As String
    Public Property CLICENSE_MODE As String
    Public Property NLICENSEE As Integer
    Public Property NTIMEOUT As Integer
End Class
