' Generates client id and secret pairs and checks presented credentials against a record read
' through a stored procedure keyed by customer (property) id. Both public lookups go through the
' shared _GetAPIInfoByClientId, which returns the stored client id and secret.
' PublicTokenValidation compares both values with the caller's, while PublicGetAPIInfoByClientId
' compares only the client id and drops the secret. Each method gathers failures as coded entries
' in an R_Exception, logs them and raises them through ThrowExceptionIfErrors, so a caller gets
' either a result or an exception.
Imports System.Text
Imports R_Common
Imports R_BackEnd

Public Class TokenManagementCls

    ''' <summary>
    ''' Name passed to R_Db.GetConnection to open the database that holds the credentials.
    ''' </summary>
    Private Const C_API_CONNECTION_STRING As String = "R_APICredentialConnectionString"
    ''' <summary>
    ''' Row shape for the stored-procedure result; only CPROPERTY_ID, CCLIENT_ID and CSECRET_KEY are
    ''' copied onward.
    ''' </summary>
    Private Class RSP_BP_GET_EFORM_VALIDITY_DTO
        Public Property CPROPERTY_ID As String
        Public Property LENABLE_EFORM As Boolean
        Public Property CCLIENT_ID As String
        Public Property CSECRET_KEY As String
    End Class

    Public Function PublicGenerateKey() As KeyResultDTO
        Dim loEx As New R_Exception
        Dim loResult As New KeyResultDTO

        Try
            Logger.Log.Info("Start GenerateKey")
            With loResult
                ' The "N" format gives 32 hex digits with no hyphens.
                .CCLIENT_ID = Guid.NewGuid.[ToString]("N")
                ' The 32 ASCII characters become 32 UTF-8 bytes, which encode to 44 Base64
                ' characters ending in one "=".
                .CCLIENT_SECRET = _ConvertTo64(Guid.NewGuid.[ToString]("N"))
            End With
            Logger.Log.Info("GenerateKey success")
        Catch ex As Exception
            loEx.Add(ex)
            Logger.Log.Error(ex.Message)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Public Function PublicTokenValidation(poTokenPar As TokenParameterDTO) As PublicTokenValidationResultDTO
        Dim loEx As New R_Exception
        Dim loResult As PublicTokenValidationResultDTO = Nothing

        Try
            Logger.Log.Info("Start PublicTokenValidation")
            Try
                Logger.Log.Info("Get API Info")
                ' The row is selected by customer id alone, and the client id is checked in the
                ' comparison below.
                loResult = _GetAPIInfoByClientId(poTokenPar.CLIENT_ID, poTokenPar.CCUSTOMER_ID)
            Catch ex As Exception
                loEx.Add("5001", "Get API Info")
                Throw loEx
            End Try

            ' Exit Try skips the comparison, and the 4001 entry is raised by
            ' ThrowExceptionIfErrors after the end log line.
            If loResult Is Nothing Then
                loEx.Add("4001", "Key not valid")
                Exit Try
            End If

            Logger.Log.Debug("Check ClientId and Public Key")
            Try
                ' The comparison is trimmed and case-sensitive. For example, a stored " abc"
                ' matches a given "abc", but "ABC" does not. A Nothing value on either side throws
                ' and lands in the catch as 4002.
                If loResult.CLIENT_ID.Trim().Equals(poTokenPar.CLIENT_ID.Trim()) = False OrElse
                loResult.CPUBLIC_KEY.Trim().Equals(poTokenPar.CLIENT_SECRET.Trim()) = False Then
                    ' A mismatch doesn't leave the block, so the success line is still logged
                    ' before ThrowExceptionIfErrors raises 4002.
                    loEx.Add("4002", "Key not valid")
                End If
            Catch ex As Exception
                Logger.Log.Error(ex)
                loEx.Add("4002", "Key not valid")
                Throw loEx
            End Try

            Logger.Log.Info("PublicTokenValidation Success")
        Catch ex As Exception
            loEx.Add(ex)
            Logger.Log.Error("PublicTokenValidation Error")
            Logger.Log.Error(ex.Message)
        End Try
        Logger.Log.Info("End PublicTokenValidation")

        loEx.ThrowExceptionIfErrors()

        ' Reached only without errors, and the result still carries the stored secret in
        ' CPUBLIC_KEY.
        Return loResult
    End Function

    Public Shared Function PublicGetAPIInfoByClientId(pcClientId As String, pcPropertyId As String) As PublicAPIInfoResultDTO
        Dim loEx As New R_Exception
        Dim loResult As PublicAPIInfoResultDTO = Nothing

        Dim loRtn As PublicTokenValidationResultDTO
        Dim loDb As New R_Db
        Try
            Logger.Log.Info("Start PublicGetAPIInfoByClientId")

            Logger.Log.Info("Get API Info")
            loRtn = _GetAPIInfoByClientId(pcClientId, pcPropertyId)

            ' Only the client id is checked here, and no secret is required.
            If loRtn.CLIENT_ID.Trim().Equals(pcClientId.Trim()) = False Then
                loEx.Add("4002", "Key not valid")
                Exit Try
            End If

            ' The stored secret is left out of the returned object.
            loResult = New PublicAPIInfoResultDTO With {
                .CLIENT_ID = loRtn.CLIENT_ID,
                .CCUSTOMER_ID = loRtn.CCUSTOMER_ID,
                .CAPPLICATION_ID = loRtn.CAPPLICATION_ID
            }
            Logger.Log.Info("PublicGetAPIInfoByClientId Success")
        Catch ex As Exception
            loEx.Add(ex)
            Logger.Log.Error("PublicGetAPIInfoByClientId Error")
            Logger.Log.Error(ex.Message)
        Finally
            If loDb IsNot Nothing Then
                loDb = Nothing
            End If
        End Try
        Logger.Log.Info("End _GetAPIInfoByClientId")

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Private Shared Function _GetAPIInfoByClientId(pcClientId As String, pcPropertyId As String) As PublicTokenValidationResultDTO
        Dim loEx As New R_Exception
        Dim loResult As PublicTokenValidationResultDTO = Nothing

        Dim lcQuery As String = ""
        Dim loTemp As RSP_BP_GET_EFORM_VALIDITY_DTO
        Dim loDb As New R_Db
        Try
            Logger.Log.Info("Start _GetAPIInfoByClientId")
            Try
                Logger.Log.Info("Get API Info from database")
                ' Single quotes are doubled, so O'Neil is sent as 'O''Neil'. A Nothing id throws
                ' at Trim and is reported as 5001.
                lcQuery = String.Format("RSP_BP_GET_EFORM_VALIDITY '{0}' ",
                                        pcPropertyId.Trim().Replace("'", "''"))
                Logger.Log.Debug(lcQuery)

                ' Takes the first row only. With no row, loTemp is Nothing, the next statement
                ' throws, and the caller sees 5001 "DB query fail".
                loTemp = loDb.SqlExecObjectQuery(Of RSP_BP_GET_EFORM_VALIDITY_DTO)(lcQuery, loDb.GetConnection(C_API_CONNECTION_STRING), True).FirstOrDefault

                loResult = New PublicTokenValidationResultDTO With {
                    .CCUSTOMER_ID = loTemp.CPROPERTY_ID,
                    .CLIENT_ID = loTemp.CCLIENT_ID,
                    .CPUBLIC_KEY = loTemp.CSECRET_KEY
                }

                ' Every record found is tagged with the same fixed application id.
                loResult.CAPPLICATION_ID = "BS"

            Catch ex As Exception
                loEx.Add("5001", "DB query fail")
                Throw loEx
            End Try

            Logger.Log.Info("_GetAPIInfoByClientId Success")
        Catch ex As Exception
            loEx.Add(ex)
            Logger.Log.Error("_GetAPIInfoByClientId Error")
            Logger.Log.Error(ex.Message)
        Finally
            If loDb IsNot Nothing Then
                loDb = Nothing
            End If
        End Try
        Logger.Log.Info("End _GetAPIInfoByClientId")

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    Private Function _ConvertTo64(pcInputString As String) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(pcInputString))
    End Function

    ''' <summary>
    ''' Reverses _ConvertTo64, and Convert.FromBase64String throws FormatException on input that
    ''' isn't valid Base64.
    ''' </summary>
    Private Function _ConvertFrom64(pcEncodedString As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(pcEncodedString))
    End Function

End Class
