''' <summary>
''' Holds the values R_TokenHelper.GenerateTokenAccess puts into a token; the KEYWORD constants are
''' the dictionary keys used in the encoded payload.
''' </summary>
Public Class R_AuthenticationData
    Public Const KEYWORD_TYPE As String = "TYPE"
    Public Const KEYWORD_USERID As String = "USERID"
    Public Const KEYWORD_PASSWORD As String = "PASSWORD"
    Public Const KEYWORD_EXPIRED As String = "EXPIRED"

    Public Property TokenType As String
    Public Property UserID As String
    Public Property Password As String
    Public Property ExpiredDays As Integer
End Class
