Imports System.Web
Imports System.Web.Http.Filters
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net
Imports R_Common
Imports R_Web.API
Imports TokenManagementBack

''' <summary>
''' Web API authorization filter for public endpoints: it checks the Authorization, CLIENT_ID and
''' CCUSTOMER_ID headers, validates the token against the client's registered customer and
''' application, rejects expired tokens, then applies role rules per controller action.
''' </summary>
Public Class R_PublicAuthorizationAttribute
    Inherits AuthorizationFilterAttribute

    Private _ExpiredRole As String

    ''' <summary>
    ''' Each check records an error in loError and leaves the outer Try, so the first failure
    ''' decides the response and later checks do not run.
    ''' </summary>
    Public Overrides Sub OnAuthorization(actionContext As System.Web.Http.Controllers.HttpActionContext)
        Dim loError As New R_Exception
        Dim loRtn As R_WebAPIUtility.R_TokenValidatorResult

        Dim lcToken As String
        Dim lcClientId As String
        Dim lcCustomerId As String
        Dim loTokenValidatorParameter As R_WebAPIUtility.R_TokenValidatorParameter
        Try
            Logger.Log.Debug("Start")

            'ambil token base 64
            Try
                ' Exit Try here leaves only the inner Try, so the Haserror test after each block
                ' is what stops the outer sequence; a missing header or any read failure gives
                ' code 4004.
                If actionContext.Request.Headers.Authorization Is Nothing Then
                    loError.Add("4004", "Parameter Token not found")
                    Exit Try
                End If
                lcToken = actionContext.Request.Headers.Authorization.ToString
            Catch ex As Exception
                loError.Add("4004", "Parameter Token not found")
            End Try
            If loError.Haserror Then Exit Try

            'ambil client id
            Try
                ' HttpHeaders.GetValues throws when the header is absent, so the Catch is what
                ' normally turns a missing CLIENT_ID into 4005.
                If actionContext.Request.Headers.GetValues("CLIENT_ID") Is Nothing Then
                    loError.Add("4005", "Parameter Token not complete")
                    Exit Try
                End If
                lcClientId = actionContext.Request.Headers.GetValues("CLIENT_ID").First.Trim
            Catch ex As Exception
                loError.Add("4005", "Parameter Token not complete")
            End Try
            If loError.Haserror Then Exit Try

            'ambil customer id
            Try
                If actionContext.Request.Headers.GetValues("CCUSTOMER_ID") Is Nothing Then
                    loError.Add("4005", "Parameter Token not complete")
                    Exit Try
                End If
                lcCustomerId = actionContext.Request.Headers.GetValues("CCUSTOMER_ID").First.Trim
            Catch ex As Exception
                loError.Add("4005", "Parameter Token not complete")
            End Try
            If loError.Haserror Then Exit Try

            'periksa validitas token
            'ambil public info berdasarkan client id
            Dim loOut As PublicAPIInfoResultDTO
            ' The customer id and application id returned for this client become the CoId and
            ' UserId passed to the token validator.
            loOut = TokenManagementCls.PublicGetAPIInfoByClientId(lcClientId.Trim, lcCustomerId.Trim)

            loTokenValidatorParameter = New R_WebAPIUtility.R_TokenValidatorParameter
            loTokenValidatorParameter.CoId = loOut.CCUSTOMER_ID
            loTokenValidatorParameter.UserId = loOut.CAPPLICATION_ID

            Dim tokenstring As String = lcToken.Trim
            ' Accepts both "Bearer abc" and a bare "abc": with two or more space-separated parts
            ' the second is the token, otherwise the single part is.
            Dim tokens() As String = tokenstring.Trim.Split(New Char() {" "c})

            loTokenValidatorParameter.SecretCode = R_PublicTokenConstant.PUBLIC_SECRET_CODE
            loTokenValidatorParameter.TokenIssuer = R_PublicTokenConstant.PUBLIC_TOKEN_ISSUER
            loTokenValidatorParameter.TokenAudience = R_PublicTokenConstant.PUBLIC_TOKEN_AUDIENCE

            loTokenValidatorParameter.TokenString = If(tokens.Count > 1, tokens(1).Trim, tokens(0).Trim)
            loTokenValidatorParameter.CoId = loTokenValidatorParameter.CoId.Trim()
            loTokenValidatorParameter.UserId = loTokenValidatorParameter.UserId.Trim

            ' Any exception from validation is reported as 4006 rather than passed on.
            Try
                loRtn = R_WebAPIUtility.R_ValidateToken(loTokenValidatorParameter)
            Catch ex As Exception
                loError.Add("4006", "Token not valid")
            End Try
            If loError.Haserror Then Exit Try

            ' Expiry is checked against UTC now; a validated token past ExpiredDate yields 4007.
            If (DateTime.UtcNow > loRtn.ExpiredDate) Then
                loError.Add("4007", "Token Expired")
                Exit Try
            End If

            ' Throws when the token's role is not allowed; the outer Catch records that error in
            ' loError.
            _CheckAuthorization(actionContext, loRtn.UserRole)
        Catch ex As Exception
            loError.Add(ex)
        End Try

        If loError.Haserror Then
            ' Only the first recorded error's code is examined: forbidden gives 403, every other
            ' code gives 401, and in both cases the JSON body carries that first error.
            If loError.ErrorList.FirstOrDefault.ErrNo.Equals("forbidden", StringComparison.InvariantCultureIgnoreCase) Then
                actionContext.Response = New HttpResponseMessage(HttpStatusCode.Forbidden) With {
                  .Content = New ObjectContent(Of R_PublicExceptionResultDTO)(R_PublicExceptionAttribute.ConvertExceptiontoWebApiException(loError),
                                                New JsonMediaTypeFormatter()),
                  .ReasonPhrase = "Authorization Exception"
                }
            Else
                actionContext.Response = New HttpResponseMessage(HttpStatusCode.Unauthorized) With {
                  .Content = New ObjectContent(Of R_PublicExceptionResultDTO)(R_PublicExceptionAttribute.ConvertExceptiontoWebApiException(loError),
                                                New JsonMediaTypeFormatter()),
                  .ReasonPhrase = "Authorization Exception"
                }
            End If
            Logger.Log.Error(loError)
        End If

        ' Setting actionContext.Response before this call is what keeps the request from reaching
        ' the action.
        MyBase.OnAuthorization(actionContext)
        Logger.Log.Debug("end")
    End Sub

    ''' <summary>
    ''' Looks up allowed roles by a lower-cased controller.action key, e.g. Orders and GetList give
    ''' orders.getlist, and falls back to orders.* for controller-wide rules.
    ''' </summary>
    Private Sub _CheckAuthorization(actionContext As System.Web.Http.Controllers.HttpActionContext, lcRole As String)
        Dim loError As New R_Exception
        Dim lcController As String
        Dim lcAction As String
        Dim lcKey As String
        Dim loRepo As R_RoleRepository

        Try
            Logger.Log.Debug("Start")

            lcController = actionContext.ControllerContext.ControllerDescriptor.ControllerName.Trim
            lcAction = actionContext.ActionDescriptor.ActionName.Trim
            lcKey = (lcController & "." & lcAction).ToLower
            loRepo = HttpContext.Current.Application("rolerepository")
            ' With no repository in application state, no role rules apply and the request goes
            ' through.
            If loRepo Is Nothing Then Exit Try

            Dim llContinue As Boolean = False
            If loRepo.Actions.ContainsKey(lcKey) Then
                llContinue = True
            ElseIf loRepo.Actions.ContainsKey((lcController & ".*").ToLower) Then
                llContinue = True
                lcKey = (lcController & ".*").ToLower
            End If
            ' Actions with neither an exact entry nor a wildcard entry are not restricted.
            If llContinue = False Then Exit Try

            ' lcRole is the role from the validated token; a mismatch is coded forbidden so that
            ' OnAuthorization can answer 403.
            If Not loRepo.Actions(lcKey).Contains(lcRole) Then
                loError.Add("forbidden", "Not Authorized for action " & lcKey)
            End If

        Catch ex As Exception
            loError.Add(ex)
        End Try

        If loError.Haserror Then
            'log ke log file
            Logger.Log.Error(loError)
        End If

        ' Errors are logged above and then rethrown to OnAuthorization.
        loError.ThrowExceptionIfErrors()

        Logger.Log.Debug("End")

    End Sub


End Class
