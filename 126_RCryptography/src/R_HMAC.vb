Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' HMAC-SHA256 of a text under a secret code, in base64url form (no padding), as the token
''' signature of R_Web.API.R_WebAPIUtility.
''' </summary>
Public Class R_HMAC
    Public Shared Function Sign(pcSecretCode As String, pcText As String) As String
        Using loHmac As New HMACSHA256(Encoding.UTF8.GetBytes(pcSecretCode))
            Return ToBase64Url(loHmac.ComputeHash(Encoding.UTF8.GetBytes(pcText)))
        End Using
    End Function

    Public Shared Function ToBase64Url(poBytes As Byte()) As String
        Return Convert.ToBase64String(poBytes).TrimEnd("="c).Replace("+"c, "-"c).Replace("/"c, "_"c)
    End Function

    Public Shared Function FromBase64Url(pcText As String) As Byte()
        Dim lcText As String = pcText.Replace("-"c, "+"c).Replace("_"c, "/"c)
        Return Convert.FromBase64String(lcText.PadRight(lcText.Length + (4 - lcText.Length Mod 4) Mod 4, "="c))
    End Function
End Class
