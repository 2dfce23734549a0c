Imports R_Common
Imports R_BackEnd
Imports System.Data.Common
Imports GSM01000Common

''' <summary>
''' Works on approver rows in GSM_TRANSACTION_APPROVAL and their replacement rows in
''' GSM_TRANSACTION_REPLACEMENT. Each row is keyed by property, transaction code, department code
''' and user id. The R_ overrides do single-row delete, display and save. The public functions give
''' the lists and yes/no checks used around those operations.
''' </summary>
Public Class GSM01020Cls
    Inherits R_BusinessObject(Of GSM01020DTO)

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a '...' literal; for example a'b becomes
    ''' a''b. Nothing is returned as Nothing.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal pcValue As String) As String
        ' A Nothing value passes through unchanged. Concatenation and String.Format both turn
        ' Nothing into an empty string, so a missing key ends up as the empty literal '' in every
        ' query here.
        If pcValue Is Nothing Then
            Return pcValue
        End If
        ' Only single quotes are altered; every other character is copied as is.
        Return pcValue.Replace("'", "''")
    End Function

#Region "Delete"
    ''' <summary>
    ''' Removes one approver and its replacement rows. Both deletes match the same four key values:
    ''' property, transaction, department and user.
    ''' </summary>
    Protected Overrides Sub R_Deleting(ByVal poEntity As GSM01020DTO)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        ' Exceptions are collected here instead of escaping the Try. They are raised only at the
        ' end, through ThrowExceptionIfErrors.
        Dim loEx As New R_Exception

        loDb = New R_Db()
        ' Both deletes run on this one connection, one after the other.
        loConn = loDb.GetConnection("")
        Try
            lcQuery =
                "delete from GSM_TRANSACTION_APPROVAL where " &
                "CPROPERTY_ID = '" & EscapeSql(poEntity.CPROPERTY_ID) & "' " &
                "And CTRANSACTION_CODE = '" & EscapeSql(poEntity.cTransactionCode) & "' " &
                "And CDEPT_CODE = '" & EscapeSql(poEntity.cDeptCode) & "' " &
                "And CUSER_ID = '" & EscapeSql(poEntity.cUserId) & "'"

            lcQuery = String.Format(lcQuery)
            ' If this delete throws, Catch records the error and the replacement delete below is
            ' skipped.
            loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

            ' The replacement rows use the same key as the approver row, so they are found with
            ' the identical filter.
            lcQuery =
                "delete from GSM_TRANSACTION_REPLACEMENT where " &
                "CPROPERTY_ID = '" & EscapeSql(poEntity.CPROPERTY_ID) & "' " &
                "And CTRANSACTION_CODE = '" & EscapeSql(poEntity.cTransactionCode) & "' " &
                "And CDEPT_CODE = '" & EscapeSql(poEntity.cDeptCode) & "' " &
                "And CUSER_ID = '" & EscapeSql(poEntity.cUserId) & "'"

            lcQuery = String.Format(lcQuery)
            loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' This runs on success and on failure. The connection is closed only if it is still
            ' open, then disposed and cleared.
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        ' Errors are thrown only after the connection is closed in Finally.
        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Display"
    ''' <summary>
    ''' Returns one approver row with the user's name, plus the department name in department mode.
    ''' Because the user table is inner-joined, an approver whose CUSER_ID has no SAM_USER row gives
    ''' Nothing, just as a missing approver row does.
    ''' </summary>
    Protected Overrides Function R_Display(ByVal poEntity As GSM01020DTO) As GSM01020DTO
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loResult As GSM01020DTO

        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Try
            With poEntity
                ' Department mode filters on and joins the department. Company-wide mode does
                ' neither, so cDeptName stays unfilled there.
                If .lDeptMode = True Then
                    ' The key includes CDEPT_CODE here, so at most one approver row can match.
                    ' GROUP BY over every selected column folds identical joined rows into one.
                    lcQuery = String.Format(" SELECT A.LREPLACEMENT AS lReplacement, A.CPROPERTY_ID AS CPROPERTY_ID, A.CTRANSACTION_CODE AS cTransactionCode, " & _
                                            " A.CUSER_ID AS cUserId, A.CDEPT_CODE AS cDeptCode, A.ISEQUENCE AS iSequence, A.NVALUE AS nValue, B.CDEPT_NAME AS cDeptName, C.CUSER_NAME AS cUserName" & _
                                            " FROM GSM_TRANSACTION_APPROVAL A (NOLOCK)" & _
                                            " INNER JOIN GSM_DEPARTMENT B (NOLOCK) ON B.CPROPERTY_ID = A.CPROPERTY_ID AND B.CDEPT_CODE = A.CDEPT_CODE " & _
                                            " INNER JOIN SAM_USER C (NOLOCK) ON C.CUSER_ID = A.CUSER_ID " & _
                                            " WHERE A.CPROPERTY_ID = '{0}' AND A.CTRANSACTION_CODE = '{1}' AND A.CUSER_ID ='{2}' AND A.CDEPT_CODE = '{3}' " & _
                                            " GROUP BY A.LREPLACEMENT, A.CPROPERTY_ID, A.CTRANSACTION_CODE, A.CUSER_ID, A.CDEPT_CODE, A.ISEQUENCE, A.NVALUE, C.CUSER_NAME, B.CDEPT_NAME",
                                            EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode), EscapeSql(.cUserId), EscapeSql(.cDeptCode))
                Else
                    ' Without the department in the filter, a user who approves under several
                    ' departments matches several rows. FirstOrDefault below takes the first row
                    ' returned.
                    lcQuery = String.Format(" SELECT A.LREPLACEMENT AS lReplacement, A.CPROPERTY_ID AS CPROPERTY_ID, A.CTRANSACTION_CODE AS cTransactionCode, " & _
                                            " A.CUSER_ID AS CUSERID, A.CDEPT_CODE AS CDEPTCODE, A.ISEQUENCE AS ISEQUENCE, A.NVALUE AS NVALUE, C.CUSER_NAME AS CUSERNAME" & _
                                            " FROM GSM_TRANSACTION_APPROVAL A (NOLOCK)" & _
                                            " INNER JOIN SAM_USER C (NOLOCK) ON C.CUSER_ID = A.CUSER_ID " & _
                                            " WHERE A.CPROPERTY_ID = '{0}' AND A.CTRANSACTION_CODE = '{1}' AND A.CUSER_ID ='{2}'" & _
                                            " GROUP BY A.LREPLACEMENT, A.CPROPERTY_ID, A.CTRANSACTION_CODE, A.CUSER_ID, A.CDEPT_CODE, A.ISEQUENCE, A.NVALUE, C.CUSER_NAME",
                                            EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode), EscapeSql(.cUserId))
                End If

                ' Returns Nothing when no approver row matches.
                loResult = loDb.SqlExecObjectQuery(Of GSM01020DTO)(lcQuery, loConn, True).FirstOrDefault
            End With
        Catch ex As Exception
            ' A query failure is recorded, and the next line throws it. A caller therefore gets
            ' Nothing only for "not found", never for an error.
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function
#End Region

#Region "Save"
    ''' <summary>
    ''' Saves one approver. The flow is: check whether the row exists; require it to exist in edit
    ''' mode, or to be absent in add mode; update or insert the approval row; then rebuild all of
    ''' its replacement rows from oReplacement.
    ''' </summary>
    Protected Overrides Sub R_Saving(ByVal poNewEntity As GSM01020DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        ' The inferred type is String. The initial "" is always overwritten by the lookup below
        ' before it is tested.
        Dim lsResult = ""

        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Try
            With poNewEntity
                If .lDeptMode = True Then
                    ' The string is complete before Format is called, so Format has nothing to
                    ' insert.
                    lcQuery = String.Format("select CPROPERTY_ID from GSM_TRANSACTION_APPROVAL where " & _
                            "CPROPERTY_ID = '" & EscapeSql(.CPROPERTY_ID) & "' And " & _
                            "CTRANSACTION_CODE = '" & EscapeSql(.cTransactionCode) & "' And " & _
                            "CDEPT_CODE = '" & EscapeSql(.cDeptCode) & "' And " & _
                            "CUSER_ID = '" & EscapeSql(.cUserId) & "'")
                Else
                    ' In company-wide mode the existence check ignores CDEPT_CODE. A user who
                    ' already approves under any department counts as existing, for both the edit
                    ' and the add branch.
                    lcQuery = String.Format("select CPROPERTY_ID from GSM_TRANSACTION_APPROVAL where " & _
                            "CPROPERTY_ID = '" & EscapeSql(.CPROPERTY_ID) & "' And " & _
                            "CTRANSACTION_CODE = '" & EscapeSql(.cTransactionCode) & "' And " & _
                            "CUSER_ID = '" & EscapeSql(.cUserId) & "'")
                End If

                ' Only whether a row was found matters. Nothing means no matching approver, and
                ' any returned CPROPERTY_ID text means one exists.
                lsResult = loDb.SqlExecObjectQuery(Of String)(lcQuery, loConn, False).FirstOrDefault

                ' Edit mode needs an existing row; every other mode is handled as an add below.
                If poCRUDMode = R_Common.eCRUDMode.EditMode Then
                    If lsResult Is Nothing Then
                        ' Edit mode reports PS011 when the row is missing; add mode reports the
                        ' same code when a duplicate exists.
                        loEx.Add(R_Utility.R_GetError(GetType(GSM01000BackResources.Resources_Dummy_Class), "PS011", Nothing, ""))
                        ' Leaving the Try with GoTo still runs the Finally block, so the
                        ' connection is closed before the error is thrown at EndProcess.
                        GoTo EndProcess
                    End If

                    ' @DATENOW is the company's current date from RFN_GET_DB_TODAY, not the server
                    ' clock.
                    lcQuery = " DECLARE @DATENOW DATETIME = dbo.RFN_GET_DB_TODAY (N'" & EscapeSql(.cCompanyId) & "') " & _
                              " UPDATE [dbo].[GSM_TRANSACTION_APPROVAL] SET [ISEQUENCE] = " & .iSequence.ToString & _
                              " ,[NVALUE] = " & .nValue.ToString & _
                              " ,[LREPLACEMENT] = " & Convert.ToInt16(.lReplacement).ToString & _
                              ",[CUPDATE_BY] = '" & EscapeSql(.cUserLogin) & "' " & _
                              ",[DUPDATE_DATE] = @DATENOW " & _
                              " WHERE CPROPERTY_ID = '" & EscapeSql(.CPROPERTY_ID) & "' And " & _
                              "CTRANSACTION_CODE = '" & EscapeSql(.cTransactionCode) & "' " & _
                              " And CDEPT_CODE = '" & EscapeSql(.cDeptCode) & "' And " & _
                              "CUSER_ID = '" & EscapeSql(.cUserId) & "'"
                    ' The update changes sequence, value, replacement flag and the update stamp.
                    ' Its WHERE clause always uses all four key values, department included.
                    ' Convert.ToInt16 turns a Boolean flag into 1 for True or 0 for False.
                    lcQuery = String.Format(lcQuery)
                    loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                Else
                    ' Add mode: any row found by the existence check blocks the insert.
                    If lsResult IsNot Nothing Then
                        loEx.Add(R_Utility.R_GetError(GetType(GSM01000BackResources.Resources_Dummy_Class), "PS011", Nothing, ""))
                        GoTo EndProcess
                    End If

                    ' A new row gets cUserLogin as both creator and updater and @DATENOW as both
                    ' dates, so its create and update stamps start out equal.
                    lcQuery = " DECLARE @DATENOW DATETIME = dbo.RFN_GET_DB_TODAY (N'" & EscapeSql(.cCompanyId) & "')" & _
                              " INSERT INTO [dbo].[GSM_TRANSACTION_APPROVAL]" & _
                              "([CPROPERTY_ID]" & _
                              ",[CTRANSACTION_CODE]" & _
                              ",[CDEPT_CODE]" & _
                              ",[CUSER_ID]" & _
                              ",[ISEQUENCE]" & _
                              ",[NVALUE]" & _
                              ",[LREPLACEMENT]" & _
                              ",[CUPDATE_BY]" & _
                              ",[DUPDATE_DATE]" & _
                              ",[CCREATE_BY]" & _
                              ",[DCREATE_DATE])" & _
                        "VALUES" & _
                        "('" & EscapeSql(.CPROPERTY_ID) & "'" & _
                        ",'" & EscapeSql(.cTransactionCode) & "'" & _
                        ",'" & EscapeSql(.cDeptCode) & "'" & _
                        ",'" & EscapeSql(.cUserId) & "'" & _
                        "," & .iSequence.ToString & _
                        "," & .nValue.ToString & _
                        "," & Convert.ToInt16(.lReplacement).ToString & _
                        ",'" & EscapeSql(.cUserLogin) & "'" & _
                        ",@DATENOW" & _
                        ",'" & EscapeSql(.cUserLogin) & "'" & _
                        ",@DATENOW " & _
                    ")"

                    lcQuery = String.Format(lcQuery)
                    ' An insert that breaks a table constraint throws here. Catch then records the
                    ' error, and the replacement rows below are not written.
                    loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                End If

                ' Replacement rows are not merged. All rows for this approver key are deleted, and
                ' oReplacement is then reinserted in full. This step runs after both the edit and
                ' the add branch.
                lcQuery = " DELETE FROM GSM_TRANSACTION_REPLACEMENT WHERE CPROPERTY_ID = '{0}' " & _
                vbTab & "AND CTRANSACTION_CODE = '{1}' " & _
                vbTab & "AND CDEPT_CODE = '{2}' " & _
                vbTab & "AND CUSER_ID = '{3}'"
                ' Four placeholders, each filled with an escaped key value of the approver being
                ' saved.
                lcQuery = String.Format(lcQuery, EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode), EscapeSql(.cDeptCode), EscapeSql(.cUserId))
                loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                ' Each replacement row repeats the approver's four key values and adds its own
                ' replacement user, temporary flag and date range. An empty oReplacement leaves
                ' the approver with no replacement rows.
                For Each loReplacement As GSM01020UserAppDTO In .oReplacement
                    ' CSTART_DATE and CEND_DATE are inserted as quoted text taken from cStartDate
                    ' and cEndDate.
                    lcQuery = " INSERT INTO GSM_TRANSACTION_REPLACEMENT(CPROPERTY_ID, CTRANSACTION_CODE" & _
                              ",CDEPT_CODE,CUSER_ID,CUSER_REPLACEMENT, LTEMPORARY,CSTART_DATE,CEND_DATE,CCREATE_BY,DCREATE_DATE)" & _
                              " VALUES('{0}','{1}','{2}','{3}','{4}', '{5}','{6}','{7}','{8}',GETDATE())"
                    ' lTemporary is written as 'True' or 'False' inside quotes, which SQL Server
                    ' converts to a bit. The creator is cUserLogin and the date is server
                    ' GETDATE(), unlike the approval row, which uses the company date.
                    lcQuery = String.Format(lcQuery, EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode), EscapeSql(.cDeptCode), EscapeSql(.cUserId), EscapeSql(loReplacement.cUserReplacement), loReplacement.lTemporary, EscapeSql(loReplacement.cStartDate), EscapeSql(loReplacement.cEndDate), EscapeSql(.cUserLogin))
                    ' Each replacement is inserted with a separate statement on the same
                    ' connection.
                    loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                Next
            End With

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' This cleanup runs on success, on error and when a GoTo leaves the Try.
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try
' Normal completion also arrives here, so any exception caught above is raised at this point as
' well as PS011.
EndProcess:
        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region

#Region "Function Get"
    ''' <summary>
    ''' Lists every approver of the transaction across all departments. For example, rows (dept A,
    ''' seq 2), (dept A, seq 1) and (dept B, seq 1) come back as A1, A2, B1. The department is
    ''' left-joined, so an approver with an unknown department code stays in the list with no
    ''' cDeptName. The user is inner-joined, so an approver with an unknown user is dropped.
    ''' </summary>
    Public Function getListAppUser(ByVal poParam As GSM01020DTO) As List(Of GSM01020UserAppDTOnon)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loRtn As List(Of GSM01020UserAppDTOnon)

        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Try
            With poParam
                lcQuery = String.Format(" Select A.CPROPERTY_ID AS CPROPERTY_ID, A.CTRANSACTION_CODE AS cTransCode, " & _
                                        " A.CUSER_ID AS cUserId, A.CDEPT_CODE AS cDeptCode, A.ISEQUENCE AS iSequence, A.NVALUE AS nValue, B.CDEPT_NAME AS cDeptName, C.CUSER_NAME AS cUserName" & _
                                        " From GSM_TRANSACTION_APPROVAL A (Nolock)" & _
                                        " Left Outer Join GSM_DEPARTMENT B (Nolock) On B.CPROPERTY_ID = A.CPROPERTY_ID And B.CDEPT_CODE = A.CDEPT_CODE " & _
                                        " Inner Join SAM_USER C (Nolock) On C.CUSER_ID = A.CUSER_ID " & _
                                        " WHERE A.CPROPERTY_ID = '{0}' And A.CTRANSACTION_CODE = '{1}' " & _
                                        " ORDER BY A.CTRANSACTION_CODE,A.CDEPT_CODE,A.ISEQUENCE ASC ", _
                                        EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode))
                ' Column aliases such as cTransCode and cDeptName match the property names of
                ' GSM01020UserAppDTOnon.
                loRtn = loDb.SqlExecObjectQuery(Of GSM01020UserAppDTOnon)(lcQuery, loConn, True)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' For example, five approvers spread over departments A and B give just two rows, one per
    ''' department, each with its name.
    ''' </summary>
    Public Function getDepartment(ByVal poParam As GSM01020DTO) As List(Of GSM01020UserAppDTOnon)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loRtn As List(Of GSM01020UserAppDTOnon)

        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Try
            With poParam
                ' Lists each department that has at least one approver for the transaction once.
                ' Codes without a GSM_DEPARTMENT row are excluded by the inner join.
                lcQuery = String.Format(" SELECT A.CPROPERTY_ID AS CPROPERTY_ID, A.CDEPT_CODE AS cDeptCode, B.CDEPT_NAME AS cDeptName" & _
                                        " FROM GSM_TRANSACTION_APPROVAL A (NOLOCK)" & _
                                        " INNER JOIN GSM_DEPARTMENT B (NOLOCK) ON B.CPROPERTY_ID = A.CPROPERTY_ID AND B.CDEPT_CODE = A.CDEPT_CODE" & _
                                        " WHERE A.CPROPERTY_ID = '{0}' AND A.CTRANSACTION_CODE = '{1}' " & _
                                        " GROUP BY A.CPROPERTY_ID, A.CDEPT_CODE, B.CDEPT_NAME",
                                        EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode))
                loRtn = loDb.SqlExecObjectQuery(Of GSM01020UserAppDTOnon)(lcQuery, loConn, True)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Returns code/description pairs together with LEVERYONE_FLAG, the same flag that getListUser
    ''' and getListUserDesc read for a single department.
    ''' </summary>
    Public Function getCmbDept(ByVal poParam As GSM01020DTO) As List(Of GSM01020CmbDTO)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loRtn As List(Of GSM01020CmbDTO)

        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Try
            ' Returns every department of the property with its everyone flag, unfiltered by
            ' transaction.
            lcQuery = String.Format("select CDEPT_CODE As cCode,CDEPT_NAME As cDesc, LEVERYONE_FLAG AS lEveryoneFlag from GSM_DEPARTMENT where CPROPERTY_ID = '" & EscapeSql(poParam.CPROPERTY_ID) & "'")
            loRtn = loDb.SqlExecObjectQuery(Of GSM01020CmbDTO)(lcQuery, loConn, True)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Builds the candidate user list for an approver. Department mode looks up the department's
    ''' everyone flag and returns either all users or only that department's members. Company-wide
    ''' mode returns all users.
    ''' </summary>
    Public Function getListUser(ByVal poParam As GSM01020DTO) As List(Of GSM01020UserAppDTOnon)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        ' The empty list is replaced by the query result, so the initial instance is not what gets
        ' returned.
        Dim loRtn As New List(Of GSM01020UserAppDTOnon)
        Dim llrest As Boolean

        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Try
            With poParam
                If .lDeptMode Then
                    lcQuery = String.Format(" SELECT LEVERYONE_FLAG " & _
                                            " FROM GSM_DEPARTMENT(NOLOCK) " & _
                                            " WHERE CPROPERTY_ID = '{0}' AND CDEPT_CODE ='{1}'",
                                            EscapeSql(.CPROPERTY_ID), EscapeSql(.cDeptCode))
                    ' FirstOrDefault gives False when the department row is missing, so an unknown
                    ' department falls back to the member-only list below.
                    llrest = loDb.SqlExecObjectQuery(Of Boolean)(lcQuery, loConn, False).FirstOrDefault
                    ' When LEVERYONE_FLAG is set, every user may approve for the department.
                    ' Otherwise only users linked through GSM_DEPT_USER may approve. The user in
                    ' cUserId is always excluded from the list.
                    If llrest Then
                        ' When cUserId is Nothing the filter becomes CUSER_ID <> '', so only users
                        ' with an empty id are left out. ISNULL on the quoted literal never
                        ' changes it.
                        lcQuery = String.Format(" SELECT A.CUSER_ID As cUserId,A.CUSER_NAME As cUserName" & _
                                                " FROM SAM_USER A (NOLOCK) " & _
                                                " WHERE 1 = 1" & _
                                                " AND CUSER_ID <> ISNULL('{0}','')", EscapeSql(.cUserId))
                    Else
                        ' Example: department D has members U1, U2 and U3, its flag is off, and
                        ' cUserId is U2. The result is U1 and U3. Users with no SAM_USER row do
                        ' not appear, because of the inner join.
                        lcQuery = String.Format(" SELECT A.CUSER_ID As cUserId,A.CUSER_NAME As cUserName" & _
                                                " from SAM_USER A (NOLOCK) " & _
                                                " INNER JOIN GSM_DEPT_USER B (NOLOCK) On A.CUSER_ID = B.CUSER_ID" & _
                                                " WHERE B.CPROPERTY_ID = '{0}' AND B.CDEPT_CODE = '{1}' " & _
                                                " AND A.CUSER_ID <> ISNULL('{2}','')", EscapeSql(.CPROPERTY_ID), EscapeSql(.cDeptCode), EscapeSql(.cUserId))
                    End If
                Else
                    lcQuery = String.Format(" SELECT A.CUSER_ID As cUserId,A.CUSER_NAME As cUserName" & _
                                            " FROM SAM_USER A (NOLOCK) " & _
                                            " WHERE 1 = 1" & _
                                            " AND CUSER_ID <> ISNULL('{0}','')", EscapeSql(.cUserId))
                End If
                ' The columns selected are CUSER_ID and CUSER_NAME, aliased to cUserId and
                ' cUserName, in any of the three branches.
                loRtn = loDb.SqlExecObjectQuery(Of GSM01020UserAppDTOnon)(lcQuery, loConn, True)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Applies the same user rules as getListUser but returns GSM01020UserAppDTO items.
    ''' </summary>
    Public Function getListUserDesc(ByVal poParam As GSM01020DTO) As List(Of GSM01020UserAppDTO)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loRtn As New List(Of GSM01020UserAppDTO)
        Dim llrest As Boolean

        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Try
            With poParam
                If .lDeptMode Then
                    lcQuery = String.Format(" SELECT LEVERYONE_FLAG " & _
                                            " FROM GSM_DEPARTMENT(NOLOCK) " & _
                                            " WHERE CPROPERTY_ID = '{0}' AND CDEPT_CODE ='{1}'",
                                            EscapeSql(.CPROPERTY_ID), EscapeSql(.cDeptCode))
                    ' The same flag lookup as in getListUser, so a missing department row reads as
                    ' False here too.
                    llrest = loDb.SqlExecObjectQuery(Of Boolean)(lcQuery, loConn, False).FirstOrDefault
                    If llrest Then
                        lcQuery = String.Format(" SELECT A.CUSER_ID As cUserId,A.CUSER_NAME As cUserName" & _
                                                " FROM SAM_USER A (NOLOCK) " & _
                                                " WHERE 1 = 1" & _
                                                " AND CUSER_ID <> ISNULL('{0}','')", EscapeSql(.cUserId))
                    Else
                        lcQuery = String.Format(" SELECT A.CUSER_ID As cUserId,A.CUSER_NAME As cUserName" & _
                                                " from SAM_USER A (NOLOCK) " & _
                                                " INNER JOIN GSM_DEPT_USER B (NOLOCK) On A.CUSER_ID = B.CUSER_ID" & _
                                                " WHERE B.CPROPERTY_ID = '{0}' AND B.CDEPT_CODE = '{1}' " & _
                                                " AND A.CUSER_ID <> ISNULL('{2}','')", EscapeSql(.CPROPERTY_ID), EscapeSql(.cDeptCode), EscapeSql(.cUserId))
                    End If
                Else
                    lcQuery = String.Format(" SELECT A.CUSER_ID As cUserId,A.CUSER_NAME As cUserName" & _
                                            " FROM SAM_USER A (NOLOCK) " & _
                                            " WHERE 1 = 1" & _
                                            " AND CUSER_ID <> ISNULL('{0}','')", EscapeSql(.cUserId))
                End If
                ' Only user id and name are selected, so these GSM01020UserAppDTO items carry just
                ' those two columns from the database.
                loRtn = loDb.SqlExecObjectQuery(Of GSM01020UserAppDTO)(lcQuery, loConn, True)
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Name of the department of the property, or "" when the code is unknown (GSM01020 then refuses
    ''' the approver).
    ''' </summary>
    Public Function getCmbDepartmentDESC(ByVal poParam As GSM01020DTO) As String
        Dim loDb As New R_Db()
        Dim loCmd As DbCommand = loDb.GetCommand()
        Dim loPar As DbParameter
        Dim loTable As DataTable

        loCmd.CommandText = "SELECT CDEPT_NAME FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = @CPROPERTY_ID AND CDEPT_CODE = @CDEPT_CODE"
        ' Each key/value pair becomes one named parameter, so property and department codes go to
        ' the server as values, not as SQL text.
        For Each loValue In {New KeyValuePair(Of String, String)("@CPROPERTY_ID", poParam.CPROPERTY_ID), New KeyValuePair(Of String, String)("@CDEPT_CODE", poParam.cDeptCode)}
            loPar = loDb.GetParameter()
            loPar.ParameterName = loValue.Key
            ' A Nothing code is sent as "". For example, cDeptCode = Nothing looks up a department
            ' whose code is empty.
            loPar.Value = If(loValue.Value, "")
            loCmd.Parameters.Add(loPar)
        Next
        loTable = loDb.SqlExecQuery(loDb.GetConnection(), loCmd, True)
        ' No row gives "". A row whose CDEPT_NAME is NULL also gives "", because DBNull.ToString
        ' returns an empty string.
        Return If(loTable.Rows.Count = 0, "", loTable.Rows(0)(0).ToString())
    End Function

    ''' <summary>
    ''' Returns the next free sequence number. Department mode scopes it to the department, which
    ''' matches the per-department test in cekSequence.
    ''' </summary>
    Public Function getMaxSeq(ByVal loParam As GSM01020DTO) As Integer
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim lnRest As Integer
        Dim lnFinal As Integer = 0


        loDb = New R_Db()
        loConn = loDb.GetConnection("")

        Try
            With loParam
                If .lDeptMode Then
                    ' The descending sort puts the largest ISEQUENCE first, so only the first
                    ' value returned is used.
                    lcQuery = String.Format("select ISEQUENCE from GSM_TRANSACTION_APPROVAL where CPROPERTY_ID = '{0}' and CTRANSACTION_CODE = '{1}' AND CDEPT_CODE = '{2}' order by ISEQUENCE Desc", EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode), EscapeSql(.cDeptCode))
                Else
                    lcQuery = String.Format("select ISEQUENCE from GSM_TRANSACTION_APPROVAL where CPROPERTY_ID = '{0}' and CTRANSACTION_CODE = '{1}' order by ISEQUENCE Desc", EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode))
                End If

                ' FirstOrDefault on the descending list returns the current highest sequence, or 0
                ' when there are no rows. For example, sequences 1, 2 and 5 give 6, and an empty
                ' list gives 1. In company-wide mode the maximum spans every department.
                lnRest = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, True).FirstOrDefault
                ' The +1 is applied to 0 as well, so the first approver of a department (or, in
                ' company-wide mode, of the transaction) gets sequence 1.
                lnFinal = lnRest + 1
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return lnFinal
    End Function

    ''' <summary>
    ''' True only when a department row exists for the property and department code.
    ''' </summary>
    Public Function cekDeptMode(ByVal poParam As GSM01020DTO) As Boolean
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loRtn As Object
        Dim llrest As Boolean = False

        loDb = New R_Db()
        loConn = loDb.GetConnection("")

        Try
            ' A Nothing property or department code turns into '', so it matches only a department
            ' row whose code is empty.
            lcQuery = String.Format("select * from GSM_DEPARTMENT where CPROPERTY_ID = '" & EscapeSql(poParam.CPROPERTY_ID) & "' " &
                                    "And CDEPT_CODE = '" & EscapeSql(poParam.cDeptCode) & "'")
            ' Only the presence of the first row is used; its contents are ignored.
            loRtn = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, True).FirstOrDefault

            If Not loRtn Is Nothing Then
                llrest = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return llrest
    End Function

    ''' <summary>
    ''' Returns True only when both member lists below are non-empty. The department and the
    ''' property are checked independently.
    ''' </summary>
    Public Function cekDeptSamUser(ByVal poParam As GSM01020DTO) As Boolean
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loCek As List(Of Object)
        Dim loCeksam As List(Of Object)
        Dim llrest As Boolean = False
        Dim llcek As Integer

        loDb = New R_Db()
        loConn = loDb.GetConnection("")

        Try
            With poParam
                ' Counts members of the department through GSM_DEPT_USER. Because of the inner
                ' join, a member with no SAM_USER row is not counted.
                lcQuery = String.Format("Select A.CUSER_ID,B.CDEPT_CODE from SAM_USER A Inner Join GSM_DEPT_USER B On A.CUSER_ID = B.CUSER_ID where B.CPROPERTY_ID = '" & EscapeSql(.CPROPERTY_ID) & "' And B.CDEPT_CODE = '" & EscapeSql(.cDeptCode) & "'")
                ' Both lists are loaded in full only so they can be counted.
                loCek = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, False)

                ' Counts users linked to the property through SAM_USER_COMPANY, whatever their
                ' department.
                lcQuery = String.Format("Select A.CUSER_ID,A.CUSER_NAME from SAM_USER A Inner Join SAM_USER_COMPANY B On A.CUSER_ID = B.CUSER_ID where B.CPROPERTY_ID = '" & EscapeSql(.CPROPERTY_ID) & "' ")
                loCeksam = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, True)

                ' Returns 1 only when the department has at least one member and the property has
                ' at least one user in SAM_USER_COMPANY. If either list is empty, the result is 0.
                llcek = If(loCek.Count > 0, If(loCeksam.Count > 0, 1, 0), 0)

                ' Example: 3 department members and 5 company users give llcek 1 and a result of
                ' True. 3 members and 0 company users give False.
                If llcek = 1 Then
                    llrest = True
                End If


            End With

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return llrest
    End Function

    Public Function cekUserId(ByVal poParam As GSM01020DTO) As Boolean
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loRtn As Object
        Dim llrest As Boolean = False

        loDb = New R_Db()
        loConn = loDb.GetConnection("")

        Try
            ' The lookup uses the full four-part key with CDEPT_CODE, even when R_Saving in
            ' company-wide mode would check without the department.
            lcQuery = String.Format("select * from GSM_TRANSACTION_APPROVAL where CPROPERTY_ID = '" & EscapeSql(poParam.CPROPERTY_ID) & "' And CDEPT_CODE = '" & EscapeSql(poParam.cDeptCode) & "' And CTRANSACTION_CODE = '" & EscapeSql(poParam.cTransactionCode) & "' And CUSER_ID = '" & EscapeSql(poParam.cUserId) & "'")
            loRtn = loDb.SqlExecObjectQuery(Of Object)(lcQuery, loConn, True).FirstOrDefault

            ' Returns True when the user is not yet an approver for this department and
            ' transaction, so True means "free to add" and False means "duplicate".
            If loRtn Is Nothing Then
                llrest = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return llrest
    End Function

    Public Function cekSequence(ByVal poParam As GSM01020DTO) As Boolean
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim llRtn As Integer
        Dim llrest As Boolean = False

        loDb = New R_Db()
        loConn = loDb.GetConnection("")

        Try
            With poParam
                ' iSequence goes in unquoted as a number, for example ISEQUENCE = 3. If department
                ' D already has sequences 1 and 2, asking for 2 returns False and asking for 3
                ' returns True.
                lcQuery = String.Format("select TOP 1 1 from GSM_TRANSACTION_APPROVAL where CPROPERTY_ID = '{0}' " &
                                        "And CDEPT_CODE = '{1}' And ISEQUENCE = {2} " &
                                        "And CTRANSACTION_CODE = '{3}'",
                                        EscapeSql(.CPROPERTY_ID), EscapeSql(.cDeptCode), .iSequence, EscapeSql(.cTransactionCode))
                llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, True).FirstOrDefault
            End With
            ' TOP 1 1 yields 1 when the sequence is taken; FirstOrDefault gives 0 when no row
            ' matches, so True means the sequence is free. The check always filters on CDEPT_CODE,
            ' whatever lDeptMode is.
            If llRtn = 0 Then
                llrest = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return llrest
    End Function

    ''' <summary>
    ''' Rewrites ISEQUENCE and NVALUE for each approver in the list, matching on its full four-part
    ''' key. LREPLACEMENT and replacement rows are left untouched.
    ''' </summary>
    Public Sub saveApprovalSequence(ByVal poParam As List(Of GSM01020DTO))
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception

        loDb = New R_Db()
        loConn = loDb.GetConnection("")
        Try
            ' Every row in poParam is written inside this scope, so the new sequence and value
            ' settings are meant to be applied together.
            Using loScope As New Transactions.TransactionScope(Transactions.TransactionScopeOption.Required)
                ' An empty list runs no updates, and the scope below still completes.
                For Each loTemp In poParam
                    With loTemp
                        lcQuery = " DECLARE @DATENOW DATETIME = dbo.RFN_GET_DB_TODAY (N'{8}') " & _
                                  " UPDATE GSM_TRANSACTION_APPROVAL SET ISEQUENCE = {0}, NVALUE = {1}, CUPDATE_BY = '{2}' , DUPDATE_DATE = @DATENOW " & _
                                  " WHERE CPROPERTY_ID = '{4}' AND CTRANSACTION_CODE ='{5}' AND CDEPT_CODE = '{6}' AND CUSER_ID = '{7}'"
                        ' The date comes from RFN_GET_DB_TODAY for cCompanyId at {8}, and {3} does
                        ' not appear in the template. CUPDATE_BY is the logged-in user, not the
                        ' approver.
                        lcQuery = String.Format(lcQuery, .iSequence, .nValue, EscapeSql(.cUserLogin), .dDate, EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode), EscapeSql(.cDeptCode), EscapeSql(.cUserId), EscapeSql(.cCompanyId))
                        ' A key that matches no row updates nothing and raises no error, so the
                        ' loop goes on to the next item.
                        loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                    End With
                Next
                ' Complete is reached only after every update has run. An exception before it
                ' leaves the scope uncompleted, so disposing the scope aborts the transaction.
                loScope.Complete()
            End Using

        Catch ex As Exception
            ' Any update error ends the loop before Complete. The error is thrown only after the
            ' connection is closed in Finally.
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

    ''' <summary>
    ''' Lists the replacement rows that R_Saving writes and R_Deleting removes for one approver key.
    ''' cUserName here is the replacement user's name, not the approver's. A replacement whose user
    ''' id has no SAM_USER row is dropped by the inner join.
    ''' </summary>
    Public Function getReplacementList(ByVal poParam As GSM01020DTO) As List(Of GSM01020UserAppDTOnon)
        Dim lcQuery As String
        Dim loDb As R_Db
        Dim loConn As DbConnection
        Dim loEx As New R_Exception
        Dim loRtn As List(Of GSM01020UserAppDTOnon)

        loDb = New R_Db()
        loConn = loDb.GetConnection("")

        Try
            With poParam
                lcQuery = String.Format(" SELECT A.CPROPERTY_ID AS CPROPERTY_ID, A.CTRANSACTION_CODE AS cTransCode, " & _
                                        " A.CDEPT_CODE AS cDeptCode, A.CUSER_ID AS cUserId, " & _
                                        " B.CUSER_NAME AS cUserName, " & _
                                        " A.CUSER_REPLACEMENT AS cUserReplacement, " & _
                                        " A.LTEMPORARY AS lTemporary, A.CSTART_DATE AS cStartDate, " & _
                                        " A.CEND_DATE AS cEndDate, A.CCREATE_BY AS cCreateBy, A.DCREATE_DATE AS dCreateDate" & _
                                        " FROM GSM_TRANSACTION_REPLACEMENT A (NOLOCK)" & _
                                        " INNER JOIN SAM_USER B (NOLOCK) ON B.CUSER_ID = A.CUSER_REPLACEMENT" & _
                                        " WHERE A.CPROPERTY_ID = '{0}' AND A.CTRANSACTION_CODE = '{1}' AND A.CDEPT_CODE ='{2}' AND A.CUSER_ID = '{3}'",
                                        EscapeSql(.CPROPERTY_ID), EscapeSql(.cTransactionCode), EscapeSql(.cDeptCode), EscapeSql(.cUserId))

                ' LTEMPORARY, CSTART_DATE and CEND_DATE come back as stored, for example the start
                ' and end text that R_Saving inserted from cStartDate and cEndDate.
                loRtn = loDb.SqlExecObjectQuery(Of GSM01020UserAppDTOnon)(lcQuery, loConn, True)

            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

#End Region
End Class
