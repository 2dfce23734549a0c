Imports R_Common
Imports System.Data.Common
Imports System.Transactions

''' <summary>
''' Keeps record locks as rows in SAM_USER_LOCKING, keyed by trimmed table name and key value. A
''' lock's holder is the company, user and program stored in that row, and all three are compared
''' trimmed and case-insensitively.
''' </summary>
Public Class R_LockingBack
    ''' <summary>
    ''' Succeeds in two cases: no row exists for the table and key, so one is inserted, or the
    ''' existing row already has the caller's company, user and program. Otherwise it fails with
    ''' LockBy set to the holding user. Errors come back as an exception, not as a failed result.
    ''' </summary>
    Public Shared Function R_Lock(poLockPar As R_LockPar) As R_StructureLockResult
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection = Nothing
        Dim lcQuery As String
        Dim loRtn As New R_StructureLockResult
        Dim loResult As DataTable = Nothing

        Try
            ' The lookup and the insert run inside one TransactionScope. Leaving the Using block
            ' before Complete aborts the transaction, so a failed insert is not committed.
            Using loTx As New TransactionScope(TransactionScopeOption.Required)
                loConn = loDb.GetConnection("")

                ' Quotes in the values are doubled by EscapeSqlText, so a key such as a'b is sent
                ' as a''b. Only the first returned row is examined below.
                lcQuery = "Select * from SAM_USER_LOCKING WHERE CTABLE_NAME='{0}' AND CKEY_VALUE='{1}'"
                lcQuery = String.Format(lcQuery, EscapeSqlText(poLockPar.Table_Name.Trim()), EscapeSqlText(poLockPar.Key_Value.Trim()))

                loResult = loDb.SqlExecQuery(lcQuery, loConn, False, 0)

                R_LockingLogger.Log.Info("table count " & loResult.Rows.Count)

                ' No row for this table and key means the key is free, so the caller becomes the
                ' holder.
                If loResult.Rows.Count <= 0 Then
                    'insert
                    R_LockingLogger.Log.Info("lock")
                    lcQuery = "insert into SAM_USER_LOCKING(CCOMPANY_ID,CUSER_ID,CPROGRAM_ID,CTABLE_NAME,CKEY_VALUE) VALUES('{0}','{1}','{2}','{3}','{4}')"
                    lcQuery = String.Format(lcQuery, EscapeSqlText(poLockPar.Company_Id.Trim()), EscapeSqlText(poLockPar.User_Id.Trim()), EscapeSqlText(poLockPar.Program_Id.Trim()), EscapeSqlText(poLockPar.Table_Name.Trim()), EscapeSqlText(poLockPar.Key_Value.Trim()))
                    loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                    loRtn.IsSuccess = True
                    loRtn.LockBy = ""
                    loRtn.Message = ""
                Else
                    'check Lock
                    R_LockingLogger.Log.Info("lock failed")
                    ' One mismatch among company, user and program is enough to refuse. Example:
                    ' the row holds C1/U1/P1. A caller C1/u1/P1 matches case-insensitively and
                    ' succeeds without a second insert, while C1/U2/P1 fails with LockBy "U1".
                    If Not loResult.Rows(0)("CCOMPANY_ID").ToString.Trim.Equals(poLockPar.Company_Id.Trim, StringComparison.InvariantCultureIgnoreCase) OrElse _
                       Not loResult.Rows(0)("CUSER_ID").ToString.Trim.Equals(poLockPar.User_Id.Trim, StringComparison.InvariantCultureIgnoreCase) OrElse _
                       Not loResult.Rows(0)("CPROGRAM_ID").ToString.Trim.Equals(poLockPar.Program_Id.Trim, StringComparison.InvariantCultureIgnoreCase) Then

                        loRtn.IsSuccess = False
                        loRtn.LockBy = loResult.Rows(0)("CUSER_ID").ToString.Trim()
                        ' The message is the EBC006 text followed by the holder, for example
                        ' "...U1 (Company C1 ProgId P1)".
                        loRtn.Message = R_ExternalException.R_GetMessageError("EBC006").Trim() & loResult.Rows(0)("CUSER_ID").ToString.Trim() & " (Company " & loResult.Rows(0)("CCOMPANY_ID").ToString.Trim() & " ProgId " & loResult.Rows(0)("CPROGRAM_ID").ToString.Trim() & ")"
                    Else
                        ' The same holder locking again succeeds and leaves the existing row
                        ' untouched, so repeated calls do not stack rows.
                        loRtn.IsSuccess = True
                        loRtn.LockBy = ""
                        loRtn.Message = ""
                    End If
                End If

                ' Complete is reached on every branch, including a refused lock, because only the
                ' insert changes data.
                loTx.Complete()
            End Using

            R_LockingLogger.Log.Info("finish lock")
        Catch ex As Exception
            ' The exception goes to loEx instead of leaving the method here, so the Finally
            ' cleanup and then loEx.ThrowExceptionIfErrors run in that order.
            loEx.Add(ex)
        Finally
            ' loConn is still Nothing if the failure came before GetConnection returned.
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
            If loDb IsNot Nothing Then
                loDb = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Deletes the lock row only when company, user and program all match the stored holder. A lock
    ''' held by someone else, or no lock at all, still returns IsSuccess True with an empty LockBy,
    ''' so the result does not show whether a row was removed.
    ''' </summary>
    Public Shared Function R_Unlock(poUnlockPar As R_UnlockPar) As R_StructureLockResult
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection = Nothing
        Dim lcQuery As String
        Dim loRtn As New R_StructureLockResult
        Dim loResult As DataTable = Nothing

        Try
            Using loTx As New TransactionScope(TransactionScopeOption.Required)
                loConn = loDb.GetConnection("")

                lcQuery = "Select * from SAM_USER_LOCKING WHERE CTABLE_NAME='{0}' AND CKEY_VALUE='{1}'"
                lcQuery = String.Format(lcQuery, EscapeSqlText(poUnlockPar.Table_Name.Trim()), EscapeSqlText(poUnlockPar.Key_Value.Trim()))

                loResult = loDb.SqlExecQuery(lcQuery, loConn, False, 0)

                If loResult.Rows.Count > 0 Then
                    'check Lock
                    If Not loResult.Rows(0)("CCOMPANY_ID").ToString.Trim.Equals(poUnlockPar.Company_Id.Trim, StringComparison.InvariantCultureIgnoreCase) OrElse _
                       Not loResult.Rows(0)("CUSER_ID").ToString.Trim.Equals(poUnlockPar.User_Id.Trim, StringComparison.InvariantCultureIgnoreCase) OrElse _
                       Not loResult.Rows(0)("CPROGRAM_ID").ToString.Trim.Equals(poUnlockPar.Program_Id.Trim, StringComparison.InvariantCultureIgnoreCase) Then

                        ' Another holder owns the key: nothing is deleted, yet the result reports
                        ' success.
                        loRtn.IsSuccess = True
                        loRtn.LockBy = ""
                        loRtn.Message = ""
                    Else
                        ' The delete filters only on table and key, relying on the holder check
                        ' above to limit it to the caller's own lock.
                        lcQuery = "DELETE SAM_USER_LOCKING WHERE CTABLE_NAME='{0}' AND CKEY_VALUE='{1}'"
                        lcQuery = String.Format(lcQuery, EscapeSqlText(poUnlockPar.Table_Name.Trim()), EscapeSqlText(poUnlockPar.Key_Value.Trim()))
                        loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                        loRtn.IsSuccess = True
                        loRtn.LockBy = ""
                        loRtn.Message = ""
                    End If
                Else
                    loRtn.IsSuccess = True
                    loRtn.LockBy = ""
                    loRtn.Message = ""
                End If

                loTx.Complete()
            End Using

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
            If loDb IsNot Nothing Then
                loDb = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Read-only lookup outside any TransactionScope. It passes Nothing as the connection to
    ''' SqlExecQuery, so there is no connection here to close. IsSuccess is True in both branches,
    ''' and LockBy is empty when no row exists. Message is never set.
    ''' </summary>
    Public Shared Function R_GetLockBy(poUnlockPar As R_UnlockPar) As R_StructureLockResult
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim lcQuery As String
        Dim loRtn As New R_StructureLockResult
        Dim loResult As DataTable = Nothing

        Try
            lcQuery = "Select * from SAM_USER_LOCKING WHERE CTABLE_NAME='{0}' AND CKEY_VALUE='{1}'"
            lcQuery = String.Format(lcQuery, EscapeSqlText(poUnlockPar.Table_Name.Trim()), EscapeSqlText(poUnlockPar.Key_Value.Trim()))

            loResult = loDb.SqlExecQuery(lcQuery, Nothing, True, 0)

            If loResult.Rows.Count <= 0 Then
                loRtn.IsSuccess = True
                loRtn.LockBy = ""
            Else
                loRtn.IsSuccess = True
                loRtn.LockBy = loResult.Rows(0)("CUSER_ID").ToString.Trim()
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Doubles single quotes so a value stays inside its quoted SQL literal. For example, x'y
    ''' becomes x''y. A Nothing input is returned unchanged, though callers here call Trim first.
    ''' </summary>
    Private Shared Function EscapeSqlText(pcValue As String) As String
        If pcValue Is Nothing Then
            Return pcValue
        End If
        Return pcValue.Replace("'", "''")
    End Function
End Class
