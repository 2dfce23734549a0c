' Issues tokens to outside callers through one POST action that overrides the global authorization
' filters, so it can be reached without a prior token. The client ID, secret and customer ID are
' checked by TokenManagementCls. On success the token takes its lifetime settings from the
' parameter object that Application_Start stores in application state, and its secret, audience
' and issuer from R_PublicTokenConstant. Failures are collected in R_Exception and raised after
' the outer Try; a successful result holds the token in data.CTOKEN.
Imports System.Web.Http
Imports R_Web.API
Imports System.Web
Imports R_Common

Namespace Controllers
    <RoutePrefix("api/PublicTokenManagement")>
    Public Class PublicTokenManagementController
        Inherits System.Web.Http.ApiController

        <HttpPost>
        <Route("PublicTokenService")>
        <OverrideAuthorization>
        Public Function PublicTokenService(poTokenPar As R_PublicTokenParameterDTO) As R_PublicTokenResultDTO
            Dim loTokenMan As New TokenManagementBack.TokenManagementCls
            Dim lcToken As String
            Dim loEx As New R_Exception
            Dim lbOK As Boolean
            Dim lcCustId As String
            Dim loResult As New R_PublicTokenResultDTO
            Try
                '1. Do token management validation
                Dim loTokenValidation As TokenManagementBack.PublicTokenValidationResultDTO
                Dim loTokPar As TokenManagementBack.TokenParameterDTO

                Try
                    loTokPar = New TokenManagementBack.TokenParameterDTO
                    loTokPar.CLIENT_ID = poTokenPar.CLIENT_ID
                    loTokPar.CLIENT_SECRET = poTokenPar.CLIENT_SECRET
                    loTokPar.CCUSTOMER_ID = poTokenPar.CCUSTOMER_ID
                    loTokenValidation = loTokenMan.PublicTokenValidation(loTokPar)
                    lbOK = True
                Catch ex As Exception
                    ' A validation exception is logged but not passed on; lbOK keeps its default
                    ' False, so the caller gets only the generic 4003 error below.
                    Logger.Log.Error(ex)
                End Try

                If lbOK = False Then
                    loEx.Add("4003", "Security validation fail")
                Else 'OK Token validation
                    Dim loAppParam As R_WebAPIUtility.R_TokenGeneratorParameter = HttpContext.Current.Application.Item(R_PublicTokenConstant.APPLICATION_TOKEN_PARAMETER_NAME)
                    ' Only the three expiry fields are copied from the application-wide parameter;
                    ' if Application_Start never stored it, loAppParam is Nothing, this line
                    ' throws, and the outer Catch adds that exception to loEx.
                    Dim loTokenManParam As New R_WebAPIUtility.R_TokenGeneratorParameter With {.ExpiredMode = loAppParam.ExpiredMode, .ExpiredValue = loAppParam.ExpiredValue, .ExpiredToleranceValueInMinutes = loAppParam.ExpiredToleranceValueInMinutes}
                    loTokenManParam.SecretCode = R_PublicTokenConstant.PUBLIC_SECRET_CODE
                    loTokenManParam.TokenAudience = R_PublicTokenConstant.PUBLIC_TOKEN_AUDIENCE
                    loTokenManParam.TokenIssuer = R_PublicTokenConstant.PUBLIC_TOKEN_ISSUER
                    lcCustId = loTokenValidation.CCUSTOMER_ID
                    loTokenManParam.CoId = lcCustId
                    loTokenManParam.UserId = loTokenValidation.CAPPLICATION_ID
                    loTokenManParam.UserRole = "3rdParty"

                    lcToken = R_WebAPIUtility.R_GenerateToken(loTokenManParam)
                    loResult.data = New R_PublicTokenResultData
                    loResult.data.CTOKEN = lcToken
                End If
            Catch ex As Exception
                loEx.Add(ex)
            End Try

            loEx.ThrowExceptionIfErrors()

            Return loResult

        End Function

    End Class

End Namespace
