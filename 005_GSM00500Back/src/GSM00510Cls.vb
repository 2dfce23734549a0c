Imports R_Common
Imports R_BackEnd
Imports System.Data.Common
Imports GSM00500Common
Imports GSM00500BackResources

Public Class GSM00510Cls
    Inherits R_BusinessObject(Of GSM00510DTO)
    Implements R_Common.R_IBatchProcess

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a quoted SQL literal built by
    ''' concatenation, e.g. O'Brien becomes O''Brien. A Nothing input is handed back as Nothing.
    ''' </summary>
    Private Shared Function EscapeSqlValue(ByVal pcValue As String) As String
        If pcValue Is Nothing Then
            Return Nothing
        End If
        Return pcValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns one row per department of the given property that has LEVERYONE_FLAG = 0, along with
    ''' its parent department's name and a tree label. The label joins level, trimmed code and name:
    ''' level 2, code "D01 " and name Finance give "[2] D01 Finance".
    ''' </summary>
    Public Function getListOfUserDepartment(ByVal poParam As GSM00510DTO) As List(Of GSM00510StreamingDTO)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loRtn As List(Of GSM00510StreamingDTO)

        loConn = loDb.GetConnection()

        Try
            ' The INNER JOIN to C requires a parent row in the same property. A department whose
            ' CPARENT_DEPT matches no CDEPT_CODE there is left out of the result.
            lcQuery = String.Format(" SELECT  A.CPROPERTY_ID as CPROPERTY_ID " + _
                        ",A.CPARENT_DEPT as cParentDept " +
                        " ,C.CDEPT_NAME AS cParentDeptName " + _
                        " ,A.IDEPT_LEVEL as iDeptLevel " + _
                        " ,A.CDEPT_CODE as cDeptCode" + vbTab + _
                        "  ,A.CDEPT_NAME as cDeptName " + _
                        " ,('[' + convert(varchar,A.IDEPT_LEVEL) + ']'+ ' ' +  RTRIM(A.CDEPT_CODE) + ' ' + A.CDEPT_NAME) as cNodeName " + _
                        " FROM GSM_DEPARTMENT A (NOLOCK) " + _
                        " INNER JOIN GSM_DEPARTMENT C (NOLOCK)" + _
                        " ON A.CPROPERTY_ID = C.CPROPERTY_ID AND A.CPARENT_DEPT = C.CDEPT_CODE " + _
                        " WHERE   A.CPROPERTY_ID = '" + EscapeSqlValue(poParam.CPROPERTY_ID) + "' " + _
                        " AND A.LEVERYONE_FLAG = 0")
            ' The query result is kept only if no exception occurs. On failure the exception is
            ' recorded in loEx and re-raised once the connection has been released.
            loRtn = loDb.SqlExecObjectQuery(Of GSM00510StreamingDTO)(lcQuery, loConn)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closes and disposes the connection on both the success and the failure path, before
            ' any recorded error is raised. The same cleanup pattern repeats in every method
            ' below.
            If loConn IsNot Nothing Then
                If loConn.State <> Data.ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        ' Runs after Finally, so errors surface only after the connection has been released.
        ' Because of this, an unassigned loRtn is never reached on the failure path.
        loEx.ThrowExceptionIfErrors()

        Return loRtn
    End Function

    ''' <summary>
    ''' Lists the users already assigned to one department, with position, and marks each row as
    ''' both selected and existing. Departments with LEVERYONE_FLAG set give no rows.
    ''' </summary>
    Public Function getListOfUserMultiple(ByVal poParam As GSM00511DTO) As List(Of GSM00511StreamingDTO)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loRtn As New List(Of GSM00511StreamingDTO)

        loConn = loDb.GetConnection()

        Try
            ' The property and department filters sit in the ON clause of the inner join rather
            ' than in a WHERE clause. For an inner join this narrows the rows in the same way.
            lcQuery = String.Format("SELECT CAST(1 AS BIT) as lSelected" + _
            ", cast(1 as bit) as lExist" + _
            ", A.CUSER_ID as cUserId" + _
            ", B.CUSER_NAME as cUserName" + _
            ", B.CPOSITION as cPosition " + _
            " FROM GSM_DEPT_USER A (NOLOCK) " + _
            " INNER JOIN SAM_USER B (NOLOCK) ON B.CUSER_ID = A.CUSER_ID " + _
            "  INNER JOIN GSM_DEPARTMENT C (NOLOCK) ON A.CPROPERTY_ID = C.CPROPERTY_ID " + _
            "  AND A.CDEPT_CODE = C.CDEPT_CODE " + _
            " AND A.CPROPERTY_ID = '{0}' " + _
            " AND A.CDEPT_CODE = '{1}'" + _
            " AND C.LEVERYONE_FLAG = 0 " _
            , EscapeSqlValue(poParam.CPROPERTY_ID), EscapeSqlValue(poParam.cDeptCode))
            ' Replaces the empty list created at declaration with the query result.
            loRtn = loDb.SqlExecObjectQuery(Of GSM00511StreamingDTO)(lcQuery, loConn)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> Data.ConnectionState.Closed Then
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
    ''' Lists the other departments of the same property, leaving out the one in cDeptCode and any
    ''' with LEVERYONE_FLAG set. These are the departments whose users getListUserCopyDepartment can
    ''' offer as a copy source.
    ''' </summary>
    Public Function getCmbFromDept(ByVal poParam As GSM00511DTO) As List(Of GSM00511StreamingDTO)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As R_Db
        Dim loConn As DbConnection

        loDb = New R_Db()
        loConn = loDb.GetConnection()
        Dim loRtn As New List(Of GSM00511StreamingDTO)

        Try

            ' Uses <> on the current code, so a department cannot be picked as its own copy
            ' source.
            lcQuery = String.Format("SELECT CDEPT_CODE as cDeptCode, CDEPT_NAME as cDeptName FROM GSM_DEPARTMENT (NOLOCK) " + _
                                    "WHERE CPROPERTY_ID = '" + EscapeSqlValue(poParam.CPROPERTY_ID) + "' AND CDEPT_CODE <> '" + EscapeSqlValue(poParam.cDeptCode) + "'" + _
                                    " AND LEVERYONE_FLAG = 0")

            loRtn = loDb.SqlExecObjectQuery(Of GSM00511StreamingDTO)(lcQuery, loConn)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> Data.ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If

        End Try

        ' The Haserror check only gates the throw call. The effect matches the unconditional calls
        ' in the other methods.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

        Return loRtn
    End Function

    ''' <summary>
    ''' Builds the pick list for copying users from cFromDeptCode into cDeptCode. Current members of
    ''' the target come back with lSelected and lExist set to 1. Members of the source department
    ''' who are not yet in the target come back with both flags set to 0.
    ''' </summary>
    Public Function getListUserCopyDepartment(ByVal poParam As GSM00511DTO) As List(Of GSM00511StreamingDTO)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loRtn As List(Of GSM00511StreamingDTO)

        loConn = loDb.GetConnection()

        Try
            ' Example: the target holds U1 and the source holds U1 and U2. The result is (1,1,U1)
            ' from the first half and (0,0,U2) from the second, because the NOT IN subquery drops
            ' U1 from the source half. The ORDER BY sorts the combined UNION by user ID.
            lcQuery = String.Format("SELECT cast(1 as bit) as lSelected" + _
                                    ", cast(1 as bit) as lExist" + _
                                    ", A.CUSER_ID as cUserId" + _
                                    ", C.CUSER_NAME as cUserName " + _
                                    " FROM GSM_DEPT_USER A (NOLOCK) " + _
                                    " INNER JOIN SAM_USER C (NOLOCK) ON A.CUSER_ID = C.CUSER_ID " + _
                                    " WHERE A.CPROPERTY_ID = '" + EscapeSqlValue(poParam.CPROPERTY_ID) + "' " + _
                                    " AND A.CDEPT_CODE = '" + EscapeSqlValue(poParam.cDeptCode) + "' " + _
                                    " UNION " + _
                                    " SELECT cast(0 as bit) as lSelected" + _
                                    ", cast(0 as bit) as lExist" + _
                                    ", A.CUSER_ID as cUserId" + _
                                    ", B.CUSER_NAME as cUserName " + _
                                    " FROM GSM_DEPT_USER A (NOLOCK) " + _
                                    "  INNER JOIN SAM_USER B (NOLOCK) " + _
                                    " On B.CUSER_ID = A.CUSER_ID And A.CPROPERTY_ID = '" + EscapeSqlValue(poParam.CPROPERTY_ID) + "' " + _
                                    " AND A.CDEPT_CODE = '" + EscapeSqlValue(poParam.cFromDeptCode) + "' " + _
                                    " AND A.CUSER_ID NOT IN (SELECT CUSER_ID FROM GSM_DEPT_USER (NOLOCK) " + _
                                    "  WHERE CPROPERTY_ID = '" + EscapeSqlValue(poParam.CPROPERTY_ID) + "' AND CDEPT_CODE = '" + EscapeSqlValue(poParam.cDeptCode) + "') " + _
                                    " ORDER BY A.CUSER_ID ASC")

            ' The list returned has no property or department columns in its SELECT, so only the
            ' flags, ID and name are mapped.
            loRtn = loDb.SqlExecObjectQuery(Of GSM00511StreamingDTO)(lcQuery, loConn)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> Data.ConnectionState.Closed Then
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
    ''' Returns the members of one department, sorted by user ID, with the user name and the audit
    ''' columns written when each membership was created.
    ''' </summary>
    Public Function getListOfUser(ByVal poParam As GSM00510DTO) As List(Of GSM00510StreamingDTO)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim loRtn As List(Of GSM00510StreamingDTO)

        loConn = loDb.GetConnection()

        Try
            lcQuery = String.Format(" SELECT A.CUSER_ID as cUserId" + _
                                    " , C.CUSER_NAME as cUserName" + _
                                    " , A.CCREATE_BY as cCreateBy" + _
                                    " , A.DCREATE_DATE as dCreateDate" + _
                                    " FROM GSM_DEPT_USER A (NOLOCK)" + _
                                    " INNER JOIN SAM_USER C (NOLOCK) ON A.CUSER_ID = C.CUSER_ID" + _
                                    " WHERE A.CPROPERTY_ID ='" + EscapeSqlValue(poParam.CPROPERTY_ID) + "'" + _
                                    " AND A.CDEPT_CODE = '" + EscapeSqlValue(poParam.cDeptCode) + "' ORDER BY A.CUSER_ID ASC ")

            loRtn = loDb.SqlExecObjectQuery(Of GSM00510StreamingDTO)(lcQuery, loConn)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> Data.ConnectionState.Closed Then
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
    ''' Returns every user in SAM_USER, sorted by ID, as the choice list for adding a department
    ''' member. The query uses no input value.
    ''' </summary>
    Public Function getCmbUserId(ByVal poParam As String) As List(Of GSM00510StreamingDTO)
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As R_Db
        Dim loConn As DbConnection

        loDb = New R_Db()
        loConn = loDb.GetConnection()
        Dim loRtn As New List(Of GSM00510StreamingDTO)

        Try
            lcQuery = String.Format("SELECT B.CUSER_ID as cUserId, B.CUSER_NAME as cUserName" + _
                                    " FROM SAM_USER B (NOLOCK) ORDER BY CUSER_ID ")

            ' Assigning here replaces the empty list. If the query fails, loEx is thrown below and
            ' the empty list is not returned.
            loRtn = loDb.SqlExecObjectQuery(Of GSM00510StreamingDTO)(lcQuery, loConn)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> Data.ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If

        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

        Return loRtn
    End Function

    ''' <summary>
    ''' Removes one user from one department. It first confirms that the membership row exists, so
    ''' deleting a pair that is not there gives the PSCANNOTDELETE error instead of a silent
    ''' zero-row delete.
    ''' </summary>
    Protected Overrides Sub R_Deleting(ByVal poEntity As GSM00510DTO)
        Dim loEx As New R_Exception()
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim lcQuery As String
        Dim loInfo As New GSM00500DTO
        Dim lnResult As Integer

        loConn = loDb.GetConnection()

        Try
            With poEntity

                lcQuery = String.Format("SELECT TOP 1 1 FROM GSM_DEPT_USER (NOLOCK)" + _
                "WHERE CPROPERTY_ID = '" + EscapeSqlValue(.CPROPERTY_ID) + "' " + _
                "AND CDEPT_CODE = '" + EscapeSqlValue(.cDeptCode) + "' " + _
                "AND CUSER_ID='" + EscapeSqlValue(.cUserId) + "'")

                ' SELECT TOP 1 1 returns a single 1 when a row matches. With no rows,
                ' FirstOrDefault gives 0 for Integer, and that is the value the next test reads.
                lnResult = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn).FirstOrDefault

                If (lnResult = 0) Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSCANNOTDELETE"))
                    ' Exit Try skips the DELETE but still runs Finally. The error added just above
                    ' is then raised by ThrowExceptionIfErrors.
                    Exit Try
                End If

                lcQuery = String.Format("DELETE GSM_DEPT_USER WHERE CPROPERTY_ID = '" + EscapeSqlValue(poEntity.CPROPERTY_ID) + "'" + _
                                        " AND CDEPT_CODE = '" + EscapeSqlValue(poEntity.cDeptCode) + "'" + _
                                        " AND CUSER_ID = '" + EscapeSqlValue(poEntity.cUserId) + "'")

                ' The delete uses the same three key values as the existence check above.
                lnResult = loDb.SqlExecNonQuery(lcQuery, loConn, False)

            End With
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
    End Sub

    ''' <summary>
    ''' Reads a single department-user row by property, department and user, joined to SAM_USER for
    ''' the name. FirstOrDefault returns Nothing when no row matches, which replaces the new DTO
    ''' made at the start.
    ''' </summary>
    Protected Overrides Function R_Display(ByVal poEntity As GSM00510DTO) As GSM00510DTO
        Dim lcQuery As String
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As GSM00510DTO
        Dim loConn As DbConnection

        loRtn = New GSM00510DTO
        loConn = loDb.GetConnection()

        Try
            lcQuery = String.Format(" SELECT A.CUSER_ID as cUserId" + _
            " , C.CUSER_NAME as cUserName" + _
            " , A.CCREATE_BY as cCreateBy" + _
            " , A.DCREATE_DATE as dCreateDate" + _
            " FROM GSM_DEPT_USER A (NOLOCK)" + _
            " INNER JOIN SAM_USER C (NOLOCK) ON A.CUSER_ID = C.CUSER_ID" + _
            " WHERE A.CPROPERTY_ID = '" + EscapeSqlValue(poEntity.CPROPERTY_ID) + "'" + _
            " AND A.CDEPT_CODE = '" + EscapeSqlValue(poEntity.cDeptCode) + "' AND A.CUSER_ID='" + EscapeSqlValue(poEntity.cUserId) + "'")

            ' Mapping into GSM00510DTO fills only the four selected columns. The key fields of the
            ' returned object are not read back from the database.
            loRtn = loDb.SqlExecObjectQuery(Of GSM00510DTO)(lcQuery, loConn).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> Data.ConnectionState.Closed Then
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
    ''' Adds a user to a department after two checks: the membership must not already exist
    ''' (PSUSEREXIST), and the user must exist in SAM_USER (PSUSERNOTFOUND). The first check runs
    ''' before the CRUD mode is tested.
    ''' </summary>
    Protected Overrides Sub R_Saving(ByVal poNewEntity As GSM00510DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
        Dim loEx As New R_Exception()
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim lcQuery As String
        Dim lnResult As Integer
        Dim loInfo As New GSM00500DTO

        loConn = loDb.GetConnection()

        Try
            With poNewEntity

                lcQuery = String.Format("SELECT TOP 1 1 FROM GSM_DEPT_USER (NOLOCK) " + _
                "WHERE CPROPERTY_ID = '" + EscapeSqlValue(poNewEntity.CPROPERTY_ID) + "' " + _
                " AND CDEPT_CODE = '" + EscapeSqlValue(poNewEntity.cDeptCode) + "' " + _
                " AND CUSER_ID = '" + EscapeSqlValue(poNewEntity.cUserId) + "' ")

                ' lnResult is 1 if the membership row already exists and 0 otherwise, as in
                ' R_Deleting.
                lnResult = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn).FirstOrDefault

                If (poCRUDMode = R_Common.eCRUDMode.AddMode) Then

                    If (lnResult > 0) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSUSEREXIST"))
                        ' Exit Try skips the insert and leaves through Finally. The error recorded
                        ' here is then thrown, so nothing is written.
                        Exit Try
                    End If

                    lcQuery = String.Format("SELECT TOP 1 1 FROM SAM_USER (NOLOCK) " + _
                                            "WHERE CUSER_ID = '" + EscapeSqlValue(poNewEntity.cUserId) + "'")
                    ' Reuses lnResult for the user lookup, so the test below reflects SAM_USER
                    ' rather than the membership check.
                    lnResult = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn).FirstOrDefault

                    If (lnResult = 0) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSUSERNOTFOUND"))
                        Exit Try
                    End If

                    ' DCREATE_DATE comes from GETDATE() on the database server rather than from
                    ' the caller. CCREATE_BY comes from the entity.
                    lcQuery = String.Format("INSERT INTO GSM_DEPT_USER (CPROPERTY_ID,CDEPT_CODE,CUSER_ID,CCREATE_BY,DCREATE_DATE)" + _
                                            "VALUES ('" + EscapeSqlValue(poNewEntity.CPROPERTY_ID) + "','" + EscapeSqlValue(poNewEntity.cDeptCode) + "'" + _
                                            ",'" + EscapeSqlValue(poNewEntity.cUserId) + "','" + EscapeSqlValue(poNewEntity.cCreateBy) + "',GETDATE())")
                    lnResult = loDb.SqlExecNonQuery(lcQuery, loConn, False)

                End If

            End With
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
    End Sub

    ''' <summary>
    ''' Replaces the entire membership of one department with the users in the serialized list,
    ''' inside one transaction. Every listed user is checked against SAM_USER before anything is
    ''' deleted. The existing rows are then deleted and one row is inserted per list entry. An
    ''' upload status row is written through RSP_WriteUploadProcessStatus, with a different final
    ''' argument for the rejected and completed outcomes.
    ''' </summary>
    Public Sub R_BatchProcess(ByVal poBatchProcessPar As R_Common.R_BatchProcessPar) Implements R_Common.R_IBatchProcess.R_BatchProcess
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim lcQuery As String
        Dim lcCUserId As String
        Dim lcCPropertyID As String
        Dim lcCDeptCode As String
        Dim lnResult As Integer
        Dim lnCounter As Integer = 0
        Dim loPar As List(Of GSM00500CommonDTO)

        Try
            ' Each parameter is found by a case-insensitive key match. cUserId here is the user
            ' performing the process and becomes CCREATE_BY on every inserted row, unlike the
            ' per-entry cUserId values in loPar.
            lcCUserId = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cUserId", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
            lcCPropertyID = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("CPROPERTY_ID", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
            lcCDeptCode = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cDeptCode", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value

            'Deserialize 
            loPar = CType(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of GSM00500CommonDTO))

            ' TransactionScopeOption.Required joins an existing ambient transaction or starts a
            ' new one. The connection is opened inside the scope so that its commands take part in
            ' it.
            Using loCommonScope As New Transactions.TransactionScope(Transactions.TransactionScopeOption.Required)
                loConn = loDb.GetConnection()

                ' This validation pass makes no changes. It stops at the first user ID missing
                ' from SAM_USER, so the delete and inserts below happen only if every entry
                ' exists.
                For Each loUser In loPar

                    lcQuery = (String.Format("SELECT TOP 1 1 FROM SAM_USER A(NOLOCK) " + _
                    "WHERE A.CUSER_ID='" + EscapeSqlValue(loUser.cUserId) + "'"))

                    lnResult = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn).FirstOrDefault

                    If (lnResult = 0) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSUSERNOTFOUND"))

                        ' On rejection the status procedure is called with 9 as its last argument.
                        ' The completion call further down uses 1.
                        lcQuery = String.Format("EXEC RSP_WriteUploadProcessStatus '{0}','{1}','{2}',{3},'{4}',{5}", EscapeSqlValue(poBatchProcessPar.Key.COMPANY_ID), EscapeSqlValue(poBatchProcessPar.Key.USER_ID), EscapeSqlValue(Convert.ToString(poBatchProcessPar.Key.KEY_GUID)), 1, String.Format("Process Complete"), 9)
                        loDb.SqlExecNonQuery(lcQuery, loConn, False)

                        ' Completing the scope before Exit Try commits the status row written just
                        ' above, since leaving the Using block disposes the completed scope. The
                        ' membership is unchanged, and the PSUSERNOTFOUND error is thrown after
                        ' Finally.
                        loCommonScope.Complete()
                        Exit Try

                    End If

                Next

                ' Deletes all current members of the department. It must come after the validation
                ' loop, and its own transaction scope lets an insert failure below undo it.
                lcQuery = String.Format("DELETE GSM_DEPT_USER WHERE CPROPERTY_ID = '" + EscapeSqlValue(lcCPropertyID) + "'" + _
                                        " AND CDEPT_CODE = '" + EscapeSqlValue(lcCDeptCode) + "'")

                loDb.SqlExecNonQuery(lcQuery, loConn, False)

                ' Each list entry becomes one row. A user ID that appears twice in the list is
                ' inserted once per occurrence.
                For Each loParamUser In loPar

                    lcQuery = String.Format("INSERT INTO GSM_DEPT_USER (CPROPERTY_ID, CDEPT_CODE, CUSER_ID, CCREATE_BY, DCREATE_DATE) " +
                                            "VALUES ('" + EscapeSqlValue(lcCPropertyID) + "', '" + EscapeSqlValue(lcCDeptCode) + "', '" + EscapeSqlValue(loParamUser.cUserId) + "', '" + EscapeSqlValue(lcCUserId) + "', GETDATE())")

                    loDb.SqlExecNonQuery(lcQuery, loConn, False)

                Next

                lcQuery = String.Format("EXEC RSP_WriteUploadProcessStatus '{0}','{1}','{2}',{3},'{4}',{5}", EscapeSqlValue(poBatchProcessPar.Key.COMPANY_ID), EscapeSqlValue(poBatchProcessPar.Key.USER_ID), EscapeSqlValue(Convert.ToString(poBatchProcessPar.Key.KEY_GUID)), 1, String.Format("Process Complete"), 1)
                loDb.SqlExecNonQuery(lcQuery, loConn, False)

                ' Without this Complete call, disposing the scope would roll back the delete, the
                ' inserts and the status row. An exception thrown before this point therefore
                ' leaves the membership as it was.
                loCommonScope.Complete()

            End Using
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' loConn is assigned only inside the Using block. The Nothing check covers failures
            ' that happen before that, such as a missing parameter or a failed deserialization.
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
