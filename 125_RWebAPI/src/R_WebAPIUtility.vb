Imports System.Text
Imports Newtonsoft.Json
Imports R_Common
Imports R_Cryptography

''' <summary>
''' Bearer tokens of the Web API: a header, a payload (issuer, audience, company or customer id,
''' user or application id, role and expiry) and an HMAC-SHA256 signature under the secret code,
''' each part in base64url, joined by dots.
''' </summary>
Public Class R_WebAPIUtility
    Public Enum R_ExpiredMode
        ''' <summary>The token lives ExpiredValue hours plus the tolerance minutes.</summary>
        FromModuleSetting
    End Enum

    Public Class R_TokenGeneratorParameter
        Public Property ExpiredMode As R_ExpiredMode
        Public Property ExpiredValue As Integer
        Public Property ExpiredToleranceValueInMinutes As Integer
        Public Property SecretCode As String
        Public Property TokenAudience As String
        Public Property TokenIssuer As String
        Public Property CoId As String
        Public Property UserId As String
        Public Property UserRole As String
    End Class

    Public Class R_TokenValidatorParameter
        Public Property SecretCode As String
        Public Property TokenAudience As String
        Public Property TokenIssuer As String
        Public Property CoId As String
        Public Property UserId As String
        Public Property TokenString As String
    End Class

    Public Class R_TokenValidatorResult
        Public Property ExpiredDate As DateTime
        Public Property UserRole As String
    End Class

    Private Class R_TokenPayload
        Public Property iss As String
        Public Property aud As String
        Public Property coid As String
        Public Property userid As String
        Public Property role As String
        Public Property exp As Long
    End Class

    Private Const HEADER As String = "{""alg"":""HS256"",""typ"":""JWT""}"
    Private Shared ReadOnly _Epoch As New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)

    Public Shared Function R_GenerateToken(poPar As R_TokenGeneratorParameter) As String
        Dim ldExpired As DateTime = DateTime.UtcNow.AddHours(poPar.ExpiredValue).AddMinutes(poPar.ExpiredToleranceValueInMinutes)
        Dim loPayload As New R_TokenPayload With {.iss = poPar.TokenIssuer, .aud = poPar.TokenAudience, .coid = poPar.CoId,
            .userid = poPar.UserId, .role = poPar.UserRole, .exp = CLng((ldExpired - _Epoch).TotalSeconds)}
        Dim lcBody As String = Encode(HEADER) & "." & Encode(JsonConvert.SerializeObject(loPayload))
        Return lcBody & "." & R_HMAC.Sign(poPar.SecretCode, lcBody)
    End Function

    ''' <summary>
    ''' Throws when the signature, issuer, audience, company or user does not fit; an expired token
    ''' is returned with its expiry date for the caller to judge.
    ''' </summary>
    Public Shared Function R_ValidateToken(poPar As R_TokenValidatorParameter) As R_TokenValidatorResult
        Dim loEx As New R_Exception
        Dim loResult As R_TokenValidatorResult = Nothing
        Try
            Dim lcParts() As String = poPar.TokenString.Split("."c)
            If lcParts.Length <> 3 OrElse R_HMAC.Sign(poPar.SecretCode, lcParts(0) & "." & lcParts(1)) <> lcParts(2) Then
                loEx.Add("TOKEN01", "Token signature not valid")
                Exit Try
            End If
            Dim loPayload = JsonConvert.DeserializeObject(Of R_TokenPayload)(Encoding.UTF8.GetString(R_HMAC.FromBase64Url(lcParts(1))))
            If loPayload.iss <> poPar.TokenIssuer OrElse loPayload.aud <> poPar.TokenAudience OrElse
                loPayload.coid <> poPar.CoId OrElse loPayload.userid <> poPar.UserId Then
                loEx.Add("TOKEN02", "Token does not belong to this client")
                Exit Try
            End If
            loResult = New R_TokenValidatorResult With {.ExpiredDate = _Epoch.AddSeconds(loPayload.exp), .UserRole = loPayload.role}
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    Private Shared Function Encode(pcText As String) As String
        Return R_HMAC.ToBase64Url(Encoding.UTF8.GetBytes(pcText))
    End Function
End Class
