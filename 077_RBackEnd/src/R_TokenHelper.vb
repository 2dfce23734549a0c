Imports R_Common.R_Exception

Public Class R_TokenHelper
    ''' <summary>
    ''' GenerateTokenAccess signs with this key and ValidateTokeAccess verifies with it, so the two
    ''' must stay equal or no issued token will validate.
    ''' </summary>
    Private Const UYAH As String = "<JWT_SIGNING_KEY>"

    Public Const TOKEN_TYPE_INTERNAL As String = "_INT_TOKEN"
    Private Const TOKEN_TYPE_THIRD_PARTY As String = "3PARTY"

    Public Shared Function GenerateTokenAccess(ByVal poData As R_AuthenticationData) As String
        Dim loEx As New R_Common.R_Exception()
        Dim loDic As New Dictionary(Of String, Object)
        Dim lnDaysToAdd As Integer
        Dim lcToken As String = String.Empty

        Try
            ' EXPIRED holds the expiry moment as whole minutes since the Unix epoch, not a day
            ' count: ExpiredDays = 1 gives the current minute count plus 1440.
            lnDaysToAdd = CInt((DateTime.UtcNow.AddDays(poData.ExpiredDays) - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalMinutes)

            loDic.Add(R_AuthenticationData.KEYWORD_TYPE, poData.TokenType)
            loDic.Add(R_AuthenticationData.KEYWORD_USERID, poData.UserID)
            ' The password claim is always written empty, so no password is carried in the token.
            loDic.Add(R_AuthenticationData.KEYWORD_PASSWORD, String.Empty)
            loDic.Add(R_AuthenticationData.KEYWORD_EXPIRED, lnDaysToAdd)

            lcToken = JWT.JsonWebToken.Encode(loDic, UYAH, JWT.JwtHashAlgorithm.HS256)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return lcToken
    End Function

    Public Shared Function ValidateTokeAccess(ByVal pcToken As String) As Boolean
        Dim loEx As New R_Common.R_Exception()
        Dim loDic As New Dictionary(Of String, Object)
        Dim lnFrom19700101 As Integer
        Dim llRtn As Boolean

        Try
            llRtn = False
            ' Decoding with verify set to True checks the HS256 signature; a bad signature or
            ' malformed token throws and is collected into loEx, leaving llRtn False.
            loDic = JWT.JsonWebToken.DecodeToObject(pcToken, UYAH, True)
            lnFrom19700101 = CInt((DateTime.UtcNow - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalMinutes)

            ' The compare uses the same minute units GenerateTokenAccess wrote; a token past its
            ' expiry records error 01 and leaves llRtn False.
            If CInt(loDic("EXPIRED")) < lnFrom19700101 Then
                loEx.Add("01", "Session Token Expired. Please close application and log-in again.")
                Exit Try
            End If

            If loDic("TYPE").ToString.Equals(TOKEN_TYPE_INTERNAL, StringComparison.InvariantCultureIgnoreCase) Then
                llRtn = True
                Exit Try
            End If

            llRtn = True
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return llRtn
    End Function

End Class
