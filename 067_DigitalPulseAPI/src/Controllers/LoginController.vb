Imports System.Web.Http
Imports R_BackEnd
Imports CredentialClass
Imports R_Common
Imports R_Web.API
Imports System.Web

Namespace Controllers
    Public Class LoginController
        Inherits ApiController

        ''' <summary>
        ''' OverrideAuthorization drops the authorization filters set at controller or global scope
        ''' for this action, so a caller with no token can still call it to get one.
        ''' </summary>
        <OverrideAuthorization>
        <HttpPost>
        Public Function Login(ByVal poPar As LoginPar) As LoginDto
            Dim loEx As New R_Exception
            Dim loReturn As New LoginDto
            Dim loConn As Common.DbConnection = Nothing
            Try

                Dim loDb As New R_Db()
                Dim cSql As String = String.Empty
                Dim lcConnstring As String
                Dim loCls As CredentialClass.CredentialCls

                loConn = loDb.GetConnection("")

                ' Both IDs are trimmed and each single quote is doubled, so O'Neil is written into
                ' the literal as O''Neil.
                cSql = String.Format("SELECT CCOMPANY_ID, CUSER_ID FROM SAM_USER_COMPANY WHERE CCOMPANY_ID='{0}' AND CUSER_ID='{1}'",
                                     poPar.CCOMPANY_ID.Trim().Replace("'", "''"), poPar.CUSER_ID.Trim().Replace("'", "''"))

                ' The user must be linked to the company before the password is checked. Zero rows
                ' leads to ERRLOG1, and the credential check is skipped.
                If loDb.SqlExecObjectQuery(Of SAM_USER_COMPANY_DTO)(cSql, loConn, False, New Object() {}).Count > 0 Then

                    lcConnstring = loDb.GetConnectionAttribute("").ConnectionString

                    loCls = New CredentialClass.CredentialCls
                    ' Only this credential check uses a lowercased user ID. The SQL queries use
                    ' the trimmed ID as sent.
                    If loCls.IsValidCredential(lcConnstring, poPar.CCOMPANY_ID.Trim(), poPar.CUSER_ID.Trim().ToLower(), poPar.CPASSWORD.Trim()) Then

                        cSql = String.Format("SELECT CUSER_NAME, CEMAIL_ADDRESS FROM SAM_USER WHERE CUSER_ID='{0}'",
                                               poPar.CUSER_ID.Trim().Replace("'", "''"))

                        ' First throws if SAM_USER has no matching row. The Catch block below
                        ' records that error through loEx.
                        Dim loResult As SAM_USER_DTO = loDb.SqlExecObjectQuery(Of SAM_USER_DTO)(cSql, loConn, True, New Object() {}).First

                        loReturn.CUSER_NAME = loResult.CUSER_NAME
                        loReturn.CEMAIL_ADDRESS = loResult.CEMAIL_ADDRESS

                        ' One token parameter object is shared through Application state by all
                        ' requests. SyncLock stops another login from changing CoId or UserId
                        ' before R_GenerateToken reads them. The IDs are stored as sent, without
                        ' the trimming used above.
                        Dim R_Tokenpar As R_WebAPIUtility.R_TokenGeneratorParameter = CType(HttpContext.Current.Application(R_PublicTokenConstant.APPLICATION_TOKEN_PARAMETER_NAME), R_WebAPIUtility.R_TokenGeneratorParameter)
                        SyncLock R_Tokenpar
                            R_Tokenpar.CoId = poPar.CCOMPANY_ID
                            R_Tokenpar.UserId = poPar.CUSER_ID
                            R_Tokenpar.UserRole = "AdminRole"

                            loReturn.CTOKEN = R_WebAPIUtility.R_GenerateToken(R_Tokenpar)
                        End SyncLock
                    Else
                        loEx.Add("ERRLOG2", "Wrong User ID or Password.")
                    End If
                Else
                    loEx.Add("ERRLOG1", "This User ID is not registered for this Company ID.")
                End If

            Catch ex As Exception
                loEx.Add(ex)
            Finally
                ' loConn is still Nothing if GetConnection threw, so there is nothing to close.
                If loConn IsNot Nothing Then
                    loConn.Close()
                End If
            End Try

            loEx.ThrowExceptionIfErrors()

            Return loReturn

        End Function

    End Class

    Friend Class SAM_USER_DTO
        Public Property CUSER_NAME As String
        Public Property CEMAIL_ADDRESS As String
    End Class

    Public Class LoginDto

        Public Property CTOKEN As String
        Public Property CUSER_NAME As String
        Public Property CEMAIL_ADDRESS As String

    End Class

    Friend Class SAM_USER_COMPANY_DTO
        Public Property CCOMPANY_ID As String
        Public Property CUSER_ID As String
    End Class

    Public Class LoginPar
        Public Property CCOMPANY_ID As String
        Public Property CUSER_ID As String
        Public Property CPASSWORD As String
    End Class
End Namespace
