Imports System.Data.Common
Imports R_BackEnd

''' <summary>
''' Parameterized statements of this part's back classes; poPar holds name, value pairs and
''' Nothing goes in as NULL.
''' </summary>
Friend Module SAMCDb
    Friend Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    Friend Function _Execute(pcQuery As String, ParamArray poPar() As Object) As Integer
        Dim loDb As New R_Db()
        Return loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    Private Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
        Dim loCmd As DbCommand = poDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Module

''' <summary>
''' Steps and row errors of a batch (GST_UPLOAD_PROCESS_STATUS, GST_UPLOAD_ERROR_STATUS) and the
''' password a user gets from a batch.
''' </summary>
Friend Module SAMCBatch
    Friend Sub _Status(poKey As R_Common.R_UploadAndProcessKey, pnStep As Integer, pcStatus As String, pnFinish As Integer)
        _Execute("EXEC RSP_WriteUploadProcessStatus @CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISTEP, @CSTATUS, @IFINISH",
                 "@CCOMPANY_ID", poKey.COMPANY_ID, "@CUSER_ID", poKey.USER_ID, "@CKEY_GUID", poKey.KEY_GUID, "@ISTEP", pnStep, "@CSTATUS", pcStatus, "@IFINISH", pnFinish)
    End Sub

    Friend Sub _RowError(poKey As R_Common.R_UploadAndProcessKey, pnRow As Integer, pcMessage As String)
        _Execute("INSERT INTO GST_UPLOAD_ERROR_STATUS (CCOMPANY_ID, CUSER_ID, CKEY_GUID, ISEQ_NO, CERROR_MESSAGE) VALUES (@CCOMPANY_ID, @CUSER_ID, @CKEY_GUID, @ISEQ_NO, @CERROR_MESSAGE)",
                 "@CCOMPANY_ID", poKey.COMPANY_ID, "@CUSER_ID", poKey.USER_ID, "@CKEY_GUID", poKey.KEY_GUID, "@ISEQ_NO", pnRow, "@CERROR_MESSAGE", pcMessage)
    End Sub

    ''' <summary>
    ''' Gives the user a new random password, to be changed at the next login (no last change date),
    ''' and writes it into the {2} of the queued e-mail pcEmailId, when there is one.
    ''' </summary>
    Friend Sub _NewPassword(pcUserId As String, pcEmailId As String)
        Const C_CHARS As String = "ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnpqrstuvwxyz23456789"
        Dim loBytes(9) As Byte
        Dim lcPassword As String

        Using loRng As New Security.Cryptography.RNGCryptoServiceProvider()
            loRng.GetBytes(loBytes)
        End Using
        lcPassword = New String(loBytes.Select(Function(b) C_CHARS(b Mod C_CHARS.Length)).ToArray()) & "9a"
        _Execute("UPDATE SAM_USER SET CPWD = @CPWD, DLAST_UPDATE_PSWD = NULL WHERE CUSER_ID = @CUSER_ID",
                 "@CPWD", R_Common.R_Utility.HashPassword(lcPassword, pcUserId.ToLower()), "@CUSER_ID", pcUserId)
        If Not String.IsNullOrEmpty(pcEmailId) Then
            _Execute("UPDATE GST_EMAIL_OUTBOX SET CEMAIL_BODY = REPLACE(CEMAIL_BODY, '{2}', @CPWD) WHERE CEMAIL_ID = @CEMAIL_ID",
                     "@CPWD", lcPassword, "@CEMAIL_ID", pcEmailId)
        End If
    End Sub
End Module
