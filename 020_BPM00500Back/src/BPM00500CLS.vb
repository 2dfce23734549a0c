' Serves the activity approval setup. It reads one approval code and updates that code's option in
' GSM_ACTIVITY_APPROVAL. It also lists the approval codes, the option and user lookups, and the
' users assigned to a code in GSX_ACTAPPV_USER. R_Display and R_Saving handle the framework's
' single-record read and write, while the Get methods return BPM00500StreamDTO rows for lists and
' combos. R_BatchProcess takes a serialized list of users and inserts each one as an assignment
' for one approval code inside a transaction, reporting progress through
' RSP_WriteUploadProcessStatus. Each method that queries opens its own connection, collects any
' exception into an R_Exception, closes the connection in Finally and only then rethrows.
Imports R_Common
Imports R_BackEnd
Imports System.Data.Common

Imports BPM00500Common
Imports System.Transactions

''' <summary>
''' Overrides the framework's record hooks for BPM00500DTO and takes part in batch processing
''' through R_IBatchProcess.
''' </summary>
Public Class BPM00500CLS
    Inherits R_BusinessObject(Of BPM00500DTO)
    Implements R_Common.R_IBatchProcess

    Protected Overrides Sub R_Deleting(poEntity As BPM00500DTO)

    End Sub

    ''' <summary>
    ''' Looks up one approval code for one company and returns it with its approval name and option
    ''' name. The names come from RFT_GET_GSB_CODE_INFO. It returns Nothing when no row matches.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As BPM00500DTO) As BPM00500DTO
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loRtn As New BPM00500DTO
        Dim lcQuery As String

        Try
            loConn = loDb.GetConnection("")

            ' Both lookups are inner joins, so a row whose option or approval code has no entry in
            ' its code list is left out, and R_Display then returns Nothing. Single quotes in the
            ' keys are doubled so each value stays inside its SQL string literal.
            lcQuery = String.Format("SELECT A.CCOMPANY_ID,A.CAPPROVAL_CODE,C.CNAME AS CAPPROVAL_NAME,A.CAPV_LOG_GRP, CAPV_LOG_GRP," +
                                    "A.IAPPROVAL_OPTION,B.CNAME AS CAPPROVAL_OPTION_NAME,A.CUPDATE_BY,A.DUPDATE_DATE" +
                                    " FROM GSM_ACTIVITY_APPROVAL A (NOLOCK)" +
                                    " INNER JOIN RFT_GET_GSB_CODE_INFO ('_GS_APVOPTION', 'EN', 1, 0) B ON A.IAPPROVAL_OPTION = B.CCODE" +
                                    " INNER JOIN RFT_GET_GSB_CODE_INFO ('_GS_ACTIVITYAPV', 'EN', 1, 0) C ON A.CAPPROVAL_CODE = C.CCODE" +
                                    " WHERE A.CCOMPANY_ID = '" + Replace(poEntity.CCOMPANY_ID, "'", "''") +
                                    "' AND A.CAPPROVAL_CODE = '" + Replace(poEntity.CAPPROVAL_CODE, "'", "''") + "' ")

            loRtn = loDb.SqlExecObjectQuery(Of BPM00500DTO)(lcQuery, loConn, False).FirstOrDefault()
            ' The grid's option column reads CAPPROVAL_OPTION, as the list fills it from IAPPROVAL_OPTION.
            If loRtn IsNot Nothing Then loRtn.CAPPROVAL_OPTION = loRtn.IAPPROVAL_OPTION
        Catch ex As Exception
            ' The error is only recorded here. The Finally block closes and disposes the
            ' connection first, and ThrowExceptionIfErrors rethrows afterwards, so the connection
            ' is released before the caller sees the error.
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loRtn
    End Function

    ''' <summary>
    ''' Writes only in UpdateMode, and any other mode passes through without touching the database.
    ''' The update changes the option, the updating user and the date, keyed on company and approval
    ''' code, and it affects no row if that pair does not exist.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As BPM00500DTO, poCRUDMode As R_Common.eCRUDMode)
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loEntity As BPM00500DTO

        Try
            loConn = loDb.GetConnection("")

            loEntity = poNewEntity

            If poCRUDMode = R_Common.eCRUDMode.UpdateMode Then
                ' {0} is used twice: as the argument to RFN_GET_DB_TODAY, which sets @DATENOW, and
                ' as the company key. IAPPROVAL_OPTION is a Byte and goes in unquoted as a number,
                ' so a value of 2 gives SET IAPPROVAL_OPTION = 2. CUSER_ID becomes CUPDATE_BY.
                lcQuery = String.Format(" DECLARE @DATENOW DATETIME = dbo.RFN_GET_DB_TODAY (N'{0}') " +
                                        " UPDATE GSM_ACTIVITY_APPROVAL " +
                                        " SET IAPPROVAL_OPTION = {1},  " +
                                        " CUPDATE_BY = N'{2}', " +
                                        " DUPDATE_DATE = @DATENOW  " +
                                        " WHERE CCOMPANY_ID = '{0}' AND CAPPROVAL_CODE = '{3}' ",
                                        Replace(loEntity.CCOMPANY_ID, "'", "''"), loEntity.IAPPROVAL_OPTION, Replace(loEntity.CUSER_ID, "'", "''"), Replace(loEntity.CAPPROVAL_CODE, "'", "''"))

                loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
            End If

            loEntity = Nothing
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
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Returns every approval code row of one company with its approval name and option name. It
    ''' uses the same joins as R_Display but without the approval code filter, and returns an empty
    ''' list when the company has no rows.
    ''' </summary>
    Public Function GetActivityApprovalList(ByVal pcCompId As String) As List(Of BPM00500StreamDTO)
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As New List(Of BPM00500StreamDTO)

        Try
            loConn = loDb.GetConnection("")

            lcQuery = String.Format("SELECT A.CCOMPANY_ID,A.CAPPROVAL_CODE,C.CNAME AS CAPPROVAL_NAME,A.CAPV_LOG_GRP," +
                                    " A.IAPPROVAL_OPTION,B.CNAME AS CAPPROVAL_OPTION_NAME,A.CUPDATE_BY,A.DUPDATE_DATE" +
                                    " FROM GSM_ACTIVITY_APPROVAL A (NOLOCK)" +
                                    " INNER JOIN RFT_GET_GSB_CODE_INFO ('_GS_APVOPTION', 'EN', 1, 0) B ON A.IAPPROVAL_OPTION = B.CCODE" +
                                    " INNER JOIN RFT_GET_GSB_CODE_INFO ('_GS_ACTIVITYAPV', 'EN', 1, 0) C ON A.CAPPROVAL_CODE = C.CCODE" +
                                    " WHERE A.CCOMPANY_ID = '" + Replace(pcCompId, "'", "''") + "'")

            loResult = loDb.SqlExecObjectQuery(Of BPM00500StreamDTO)(lcQuery, loConn, False)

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
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Returns the option codes and names from the _GS_APVOPTION lookup, which is the list that
    ''' IAPPROVAL_OPTION is joined against in R_Display and GetActivityApprovalList.
    ''' </summary>
    Public Function GetCmbApprovalList(ByVal pcCompId As String) As List(Of BPM00500StreamDTO)
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As New List(Of BPM00500StreamDTO)

        Try
            loConn = loDb.GetConnection("")

            lcQuery = String.Format("SELECT * FROM RFT_GET_GSB_CODE_INFO('_GS_APVOPTION', 'EN', 1, 0) ")

            loResult = loDb.SqlExecObjectQuery(Of BPM00500StreamDTO)(lcQuery, loConn, False)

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
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Returns the users linked to the company through SAM_USER_COMPANY. User id and name are
    ''' aliased to CCODE and CNAME so these rows have the same shape as the option lookup rows.
    ''' </summary>
    Public Function GetCmbUserList(ByVal pcCompId As String) As List(Of BPM00500StreamDTO)
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As New List(Of BPM00500StreamDTO)

        Try
            loConn = loDb.GetConnection("")

            lcQuery = String.Format(" SELECT A.CUSER_ID as CCODE, A.CUSER_NAME as CNAME FROM SAM_USER A (NOLOCK) " +
                                    " INNER JOIN SAM_USER_COMPANY B (NOLOCK) ON A.CUSER_ID = B.CUSER_ID " +
                                    " WHERE B.CCOMPANY_ID = '" + Replace(pcCompId, "'", "''") + "' ")

            loResult = loDb.SqlExecObjectQuery(Of BPM00500StreamDTO)(lcQuery, loConn, False)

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
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Lists the users already assigned to one approval code, with their names from SAM_USER and
    ''' who created each assignment. An assigned user with no SAM_USER row is dropped by the inner
    ''' join.
    ''' </summary>
    Public Function GetActivityApprovalUserList(ByVal pcCompId As String, ByVal pcApprovalCd As String) As List(Of BPM00500StreamDTO)
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As New List(Of BPM00500StreamDTO)

        Try
            loConn = loDb.GetConnection("")

            lcQuery = String.Format("SELECT A.CAPPROVAL_CODE,A.CAPPROVAL_USER,B.CUSER_NAME,A.CCREATE_BY,A.DCREATE_DATE" +
                                    " FROM GSX_ACTAPPV_USER A (NOLOCK)" +
                                    " INNER JOIN SAM_USER B (NOLOCK) ON A.CAPPROVAL_USER = B.CUSER_ID" +
                                    " WHERE A.CCOMPANY_ID = '" + Replace(pcCompId, "'", "''") +
                                    "' AND A.CAPPROVAL_CODE = '" + Replace(pcApprovalCd, "'", "''") + "' ")

            loResult = loDb.SqlExecObjectQuery(Of BPM00500StreamDTO)(lcQuery, loConn, False)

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
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Lists the company's users that are not yet assigned to the given approval code, because NOT
    ''' EXISTS removes any user with a matching GSX_ACTAPPV_USER row. With company users U1, U2 and
    ''' U3 where U2 is already assigned, only U1 and U3 come back. LSELECTED is fixed at 0 so each
    ''' row starts unselected.
    ''' </summary>
    Public Function GetMultipleAssignmentList(ByVal pcCompId As String, ByVal pcApprovalCd As String) As List(Of BPM00500StreamDTO)
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim lcQuery As String
        Dim loResult As New List(Of BPM00500StreamDTO)

        Try
            loConn = loDb.GetConnection("")

            lcQuery = String.Format("SELECT 0 AS LSELECTED,A.CUSER_ID AS CAPPROVAL_USER,B.CUSER_NAME" +
                                    " FROM SAM_USER_COMPANY A (NOLOCK)" +
                                    " INNER JOIN SAM_USER B (NOLOCK) ON A.CUSER_ID = B.CUSER_ID" +
                                    " WHERE A.CCOMPANY_ID = '" + Replace(pcCompId, "'", "''") + "' AND NOT EXISTS " +
                                    "     (SELECT CAPPROVAL_USER" +
                                    "      FROM GSX_ACTAPPV_USER C (NOLOCK)" +
                                    "      WHERE C.CCOMPANY_ID = '" + Replace(pcCompId, "'", "''") +
                                    "'      AND C.CAPPROVAL_CODE = '" + Replace(pcApprovalCd, "'", "''") +
                                    "'      AND C.CAPPROVAL_USER = A.CUSER_ID) ")

            loResult = loDb.SqlExecObjectQuery(Of BPM00500StreamDTO)(lcQuery, loConn, False)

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
        End Try
        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Inserts one GSX_ACTAPPV_USER row per entry of the deserialized list, all for the company,
    ''' approval code and creator passed in UserParameters. It writes progress for the batch key as
    ''' it goes.
    ''' </summary>
    Public Sub R_BatchProcess(poBatchProcessPar As R_Common.R_BatchProcessPar) Implements R_Common.R_IBatchProcess.R_BatchProcess
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loEx As New R_Exception()
        Dim lcQuery As String
        Dim loData As List(Of BPM00111CommonDTO)
        Dim lcCompanyId As Object
        Dim lcApprovalCode As Object
        Dim lcUserId As Object

        Dim liSeq As Integer = 1

        Try
            ' Keys are matched ignoring case, so cCompanyId and CCOMPANYID both match. The values
            ' stay as Object and are turned into strings with CStr where they are used.
            lcCompanyId = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cCompanyId", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault().Value
            lcApprovalCode = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cApprovalCode", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault().Value
            lcUserId = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cUserId", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault().Value

            ' BigObject holds the serialized List(Of BPM00111CommonDTO), and only CAPPROVAL_USER
            ' is read from each entry.
            loData = CType(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of BPM00111CommonDTO))

            ' Required joins an ambient transaction if there is one and otherwise starts a new
            ' one. The work is committed only when Complete is reached in the success branch.
            ' Leaving the Using block through an exception disposes the scope uncompleted, which
            ' rolls the transaction back.
            Using loScope As New TransactionScope(TransactionScopeOption.Required)

                loConn = loDb.GetConnection("")

                ' With an empty list, neither the Saving status nor any insert is written, but the
                ' final status of 100 is still written and the scope is completed.
                If loData.Count > 0 Then
                    ' The arguments are company, user, trimmed batch GUID, progress and message,
                    ' and progress 1 marks the start.
                    lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}'"
                    lcQuery = String.Format(lcQuery, Replace(CStr(poBatchProcessPar.Key.COMPANY_ID), "'", "''"), Replace(CStr(poBatchProcessPar.Key.USER_ID), "'", "''"), Replace(CStr(poBatchProcessPar.Key.KEY_GUID).Trim, "'", "''"), 1, "Saving")

                    loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                    For Each loEntity As BPM00111CommonDTO In loData
                        lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}'"
                        ' liSeq starts at 1 and rises after each status write, so three rows
                        ' report Saving Row - 1, Saving Row - 2 and Saving Row - 3, each before
                        ' its insert.
                        lcQuery = String.Format(lcQuery, Replace(CStr(poBatchProcessPar.Key.COMPANY_ID), "'", "''"), Replace(CStr(poBatchProcessPar.Key.USER_ID), "'", "''"), Replace(CStr(poBatchProcessPar.Key.KEY_GUID).Trim, "'", "''"), 1, "Saving Row - " & liSeq)

                        loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                        liSeq = liSeq + 1

                        ' The company from UserParameters feeds both RFN_GET_DB_TODAY and
                        ' CCOMPANY_ID. The creator is the cUserId parameter rather than the batch
                        ' key's USER_ID, and the date comes from @DATENOW.
                        lcQuery = String.Format(" DECLARE @DATENOW DATETIME = dbo.RFN_GET_DB_TODAY (N'{0}') " +
                                                " INSERT INTO GSX_ACTAPPV_USER " +
                                                " (CCOMPANY_ID,CAPPROVAL_CODE,CAPPROVAL_USER,CCREATE_BY,DCREATE_DATE) " +
                                                " VALUES " +
                                                " ('{0}','{1}','{2}','{3}',@DATENOW) ",
                                                Replace(CStr(lcCompanyId), "'", "''"), Replace(CStr(lcApprovalCode), "'", "''"), Replace(loEntity.CAPPROVAL_USER, "'", "''"), Replace(CStr(lcUserId), "'", "''"))

                        loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                    Next
                End If

                ' Both branches report progress 100 with a sixth status argument: 9 when loEx
                ' holds errors and 1 otherwise. Only the second branch calls Complete.
                If loEx.Haserror Then
                    lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}', '{5}'"
                    lcQuery = String.Format(lcQuery, Replace(CStr(poBatchProcessPar.Key.COMPANY_ID), "'", "''"), Replace(CStr(poBatchProcessPar.Key.USER_ID), "'", "''"), Replace(CStr(poBatchProcessPar.Key.KEY_GUID).Trim, "'", "''"), 100, "Save Complete With Validation", 9)

                    loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                Else
                    lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}', '{5}'"
                    lcQuery = String.Format(lcQuery, Replace(CStr(poBatchProcessPar.Key.COMPANY_ID), "'", "''"), Replace(CStr(poBatchProcessPar.Key.USER_ID), "'", "''"), Replace(CStr(poBatchProcessPar.Key.KEY_GUID).Trim, "'", "''"), 100, "Save Complete ", 1)

                    loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                    loScope.Complete()
                End If
            End Using

        Catch ex As Exception
            ' A failure in any step lands here after the Using block has disposed the scope. If
            ' the failure came before Complete, none of the batch's inserts or status writes made
            ' inside the scope are committed.
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
