' Maintains the department tree of a property in the GSM_DEPARTMENT table. It lists, reads, adds,
' edits, deletes, activates and moves departments, checks uploaded Excel rows, runs the upload
' batch and seeds a property on first use. Every method builds its SQL as text, doubling each
' single quote in an embedded value, and runs it through an R_Db connection it opens itself and
' closes and disposes in Finally. Caught exceptions and business-rule messages (looked up by key
' from the resource class) are collected in an R_Exception and thrown only after that cleanup.
' getRecordById is the one helper that borrows the caller's connection, so R_Display,
' ActivateProcess and the move method read the record back before their own Finally runs.
Imports R_Common
Imports R_BackEnd
Imports GSM00500Common
Imports GSM00500BackResources
Imports System.Transactions

''' <summary>
''' Business object for GSM00500DTO records. The framework overrides R_Display, R_Saving and
''' R_Deleting form the CRUD path, and R_BatchProcess is the entry point for the upload job.
''' </summary>
Public Class GSM00500Cls
    Inherits R_BusinessObject(Of GSM00500DTO)
    Implements R_Common.R_IBatchProcess

    Private lcls As Resources_Dummy_Class

    ''' <summary>
    ''' Holds no connection or other state between calls; each method opens, uses and disposes its
    ''' own connection.
    ''' </summary>
    Public Sub New()
        lcls = New Resources_Dummy_Class()
    End Sub

    ''' <summary>
    ''' Returns the departments of one property for the tree, each with its parent's name from a
    ''' self-join on the same property. When poParam.lActiveFlag is False only active rows come
    ''' back; when it is True the filter is dropped and inactive rows are included too.
    ''' </summary>
    Public Function getListOfDepartments(ByVal poParam As GSM00500DTO) As List(Of GSM00500StreamingDTO)
        Dim loRtn As List(Of GSM00500StreamingDTO)
        Dim lcQuery As String
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim lcWhereClause As String

        loEx = New R_Exception
        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            If (poParam.lActiveFlag = False) Then
                lcWhereClause = " AND A.LACTIVE_FLAG= 1 "
            Else
                lcWhereClause = ""
            End If

            ' cParentDeptName falls back to an empty string when the parent code has no row in the
            ' property, as for a top-level department. cNodeName is the tree label "[level] code -
            ' name" with trailing spaces trimmed from the code, so level 2, code "D01" and name
            ' "Sales" give "[2] D01 - Sales".
            lcQuery = String.Format("SELECT A.CPROPERTY_ID as CPROPERTY_ID " & _
                                    " , A.CPARENT_DEPT as cParentDept " & _
                                    " ,isnull(C.CDEPT_NAME,'') as cParentDeptName " & _
                                    " , A.IDEPT_LEVEL as iDeptLevel " & _
                                    " , A.CDEPT_CODE as cDeptCode " & _
                                    " , A.CDEPT_NAME as cDeptName " & _
                                    " , A.CCENTER_CODE as cCenterCode " & _
                                    " , A.LEVERYONE_FLAG  as lEveryoneFlag " & _
                                    ", A.LACTIVE_FLAG  as lActiveFlag " & _
                                    ", A.CNON_ACTIVE_DATE  as cNonActiveDate " & _
                                    ", A.CUPDATE_BY as cUpdateBy " & _
                                    ", A.DUPDATE_DATE as dUpdateDate " & _
                                    " , A.CCREATE_BY as cCreateBy " & _
                                    ", A.DCREATE_DATE as dCreateDate " & _
                                    " ,('[' + convert(varchar,A.IDEPT_LEVEL) + ']'+ ' ' +  RTRIM(A.CDEPT_CODE) + ' - ' + A.CDEPT_NAME) as cNodeName " & _
                                    " FROM GSM_DEPARTMENT A (NOLOCK) " & _
                                    " LEFT JOIN GSM_DEPARTMENT C (NOLOCK) ON A.CPARENT_DEPT = C.CDEPT_CODE AND A.CPROPERTY_ID = C.CPROPERTY_ID " & _
                                    " WHERE A.CPROPERTY_ID ='" + Replace(poParam.CPROPERTY_ID, "'", "''") + "' " + lcWhereClause + " ", {})

            loRtn = loDb.SqlExecObjectQuery(Of GSM00500StreamingDTO)(lcQuery, loConn, False)

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Every method repeats this cleanup: close only if still open, then dispose. A failed
            ' query therefore still releases the connection before the collected errors are
            ' thrown.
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
    ''' Checks each uploaded Excel row against the database and returns a new list in the same
    ''' order. Each row is marked by whether its code already exists in that property: new codes get
    ''' lExist False and lSelected True, existing codes get lExist True and lSelected False, so only
    ''' new rows start selected.
    ''' </summary>
    Public Function getDeptDB(ByVal poList As List(Of GSM00500ExcelDTO)) As List(Of GSM00500ExcelDTO)
        Dim loDeptExcelResult As New List(Of GSM00500ExcelDTO)
        Dim copyList As New GSM00500ExcelDTO
        Dim lcXQuery As String = ""
        Dim lcQueryLocal As String
        Dim loErrorList As New R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim lcParentDeptName As String

        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            ' Each row costs two queries on the same connection, so a file of 100 rows makes 200
            ' round trips.
            For Each loDepartments In poList
                ' Looks up the department itself by property and code; only whether a row comes
                ' back is used, to choose lExist.
                lcQueryLocal = String.Format("select A.CPARENT_DEPT as cParentDept,A.IDEPT_LEVEL as iDeptLevel,A.CCENTER_CODE As cCenterCode, A.CPROPERTY_ID As CPROPERTY_ID,A.CDEPT_CODE As cDeptCode,A.CDEPT_NAME As cDeptName, A.CNON_ACTIVE_DATE As cNonActiveDate, A.LACTIVE_FLAG As lActiveFlag,A.LEVERYONE_FLAG As lEveryoneFlag FROM GSM_DEPARTMENT A (NOLOCK) Where A.CPROPERTY_ID = '" + Replace(loDepartments.CPROPERTY_ID, "'", "''") + "' And A.CDEPT_CODE = '" + Replace(loDepartments.cDeptCode, "'", "''") + "'", {})
                copyList = loDb.SqlExecObjectQuery(Of GSM00500ExcelDTO)(lcQueryLocal, loConn, False).FirstOrDefault()

                ' The ISNULL around the scalar subquery makes the query return exactly one row
                ' even when the parent code is unknown. In that case lcParentDeptName is "*** Not
                ' Found ***" rather than Nothing.
                lcQueryLocal = String.Format("SELECT ISNULL((SELECT CDEPT_NAME FROM GSM_DEPARTMENT (NOLOCK) WHERE CPROPERTY_ID = '{0}' AND CDEPT_CODE = '{1}'),'*** Not Found ***')", Replace(loDepartments.CPROPERTY_ID, "'", "''"), Replace(loDepartments.cParentDeptCode, "'", "''"))
                lcParentDeptName = loDb.SqlExecObjectQuery(Of String)(lcQueryLocal, loConn, False).FirstOrDefault()

                ' Both branches copy the uploaded values, not the stored ones, so an existing
                ' department is shown with the file's name, level and flags.
                If copyList Is Nothing Then
                    loDeptExcelResult.Add(New GSM00500ExcelDTO With {.cDeptCode = loDepartments.cDeptCode, .cParentDeptCode = loDepartments.cParentDeptCode, .cParentDeptName = lcParentDeptName, .iDeptLevel = loDepartments.iDeptLevel, .cDeptName = loDepartments.cDeptName, .cCenterCode = loDepartments.cCenterCode, .cCenterName = lcXQuery, .lEveryoneFlag = loDepartments.lEveryoneFlag, .lActiveFlag = loDepartments.lActiveFlag, .cNonActiveDate = loDepartments.cNonActiveDate, .lExist = False, .lSelected = True})
                Else
                    loDeptExcelResult.Add(New GSM00500ExcelDTO With {.cDeptCode = loDepartments.cDeptCode, .cParentDeptCode = loDepartments.cParentDeptCode, .cParentDeptName = lcParentDeptName, .iDeptLevel = loDepartments.iDeptLevel, .cDeptName = loDepartments.cDeptName, .cCenterCode = loDepartments.cCenterCode, .cCenterName = lcXQuery, .lEveryoneFlag = loDepartments.lEveryoneFlag, .lActiveFlag = loDepartments.lActiveFlag, .cNonActiveDate = loDepartments.cNonActiveDate, .lExist = True, .lSelected = False})
                End If
            Next loDepartments

        Catch ex As Exception
            ' One failing row stops the loop, and no list reaches the caller because the collected
            ' error is thrown after cleanup.
            loErrorList.Add(ex)
        Finally
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try

        loErrorList.ThrowExceptionIfErrors()
        Return loDeptExcelResult
    End Function

    ''' <summary>
    ''' Reads one department by property and code on the caller's connection, which it neither
    ''' closes nor disposes, so ownership stays with the caller. Returns Nothing when no row
    ''' matches, because FirstOrDefault replaces the empty DTO created at the declaration.
    ''' </summary>
    Public Function getRecordById(ByVal poParam As GSM00500DTO, _
                                      ByVal poConn As Common.DbConnection) As GSM00500DTO
        Dim loEx As R_Exception
        Dim loRtn As New GSM00500DTO
        Dim loDb As R_Db
        Dim lcQuery As String

        loEx = New R_Exception
        loDb = New R_Db()

        Try

            ' Same columns as the list query, but cParentDeptName stays NULL for a missing parent
            ' and cNodeName has no dash: level 2, code "D01" and name "Sales" give "[2] D01
            ' Sales".
            lcQuery = String.Format("SELECT A.CPROPERTY_ID as CPROPERTY_ID " & _
                                    " , A.CPARENT_DEPT as cParentDept " & _
                                    " , C.CDEPT_NAME AS cParentDeptName " & _
                                    " , A.IDEPT_LEVEL as iDeptLevel " & _
                                    " , A.CDEPT_CODE as cDeptCode " & _
                                    " , A.CDEPT_NAME as cDeptName " & _
                                    " , A.CCENTER_CODE as cCenterCode " & _
                                    " , A.LEVERYONE_FLAG  as lEveryoneFlag " & _
                                    ", A.LACTIVE_FLAG  as lActiveFlag " & _
                                    ", A.CNON_ACTIVE_DATE  as cNonActiveDate " & _
                                    ", A.CUPDATE_BY as cUpdateBy " & _
                                    ", A.DUPDATE_DATE as dUpdateDate " & _
                                    " , A.CCREATE_BY as cCreateBy " & _
                                    ", A.DCREATE_DATE as dCreateDate " & _
                                    " ,('[' + convert(varchar,A.IDEPT_LEVEL) + ']'+ ' ' +  RTRIM(A.CDEPT_CODE) + ' ' + A.CDEPT_NAME) as cNodeName " & _
                                    " FROM GSM_DEPARTMENT A (NOLOCK) " & _
                                    " LEFT JOIN GSM_DEPARTMENT C (NOLOCK) ON A.CPARENT_DEPT = C.CDEPT_CODE AND A.CPROPERTY_ID = C.CPROPERTY_ID " & _
                                    " WHERE A.CPROPERTY_ID ='" + Replace(poParam.CPROPERTY_ID, "'", "''") + "' AND A.CDEPT_CODE='" + Replace(poParam.cDeptCode, "'", "''") + "'", {})
            loRtn = loDb.SqlExecObjectQuery(Of GSM00500DTO)(lcQuery, poConn, False).FirstOrDefault

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
        Return loRtn

    End Function

    ''' <summary>
    ''' Deletes a department only after four checks, run in order and stopping at the first hit. The
    ''' code must not appear in GSM_TRANSACTION_NUMBER, GSM_TRANSACTION_APPROVAL or
    ''' GSM_TRANSACTION_DEPARTMENT (each reported as PSUSED). It also must not be an active
    ''' department that still has children (PSPARENT).
    ''' </summary>
    Protected Overrides Sub R_Deleting(ByVal poEntity As GSM00500DTO)
        Dim loEx As New R_Exception
        Dim llRtn As Integer
        Dim lcQuery As String
        Dim loParameter As New GSM00500DTO
        Dim loDb As New R_Db
        Dim loConn As Common.DbConnection

        loConn = loDb.GetConnection()

        Try
            With poEntity
                ' SELECT TOP 1 1 returns a single 1 when a row exists and no rows otherwise, so
                ' FirstOrDefault yields 1 or the Integer default 0. The same probe pattern is used
                ' throughout this class.
                lcQuery = String.Format("SELECT TOP 1 1 " & _
                                        "FROM GSM_TRANSACTION_NUMBER (NOLOCK) " & _
                                        "WHERE CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' AND CDEPT_CODE = '" + Replace(.cDeptCode, "'", "''") + "'", {})
                llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                If llRtn > 0 Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSUSED"))
                    ' Exit Try skips the remaining checks and the delete but still runs Finally;
                    ' the message added to loEx is raised after the connection closes.
                    Exit Try
                End If

                lcQuery = String.Format("SELECT TOP 1 1 " & _
                                        "FROM GSM_TRANSACTION_APPROVAL (NOLOCK)" & _
                                        "WHERE CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' AND CDEPT_CODE = '" + Replace(.cDeptCode, "'", "''") + "'", {})
                llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                If llRtn > 0 Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSUSED"))
                    Exit Try
                End If

                lcQuery = String.Format("SELECT TOP 1 1 " & _
                                        "FROM GSM_TRANSACTION_DEPARTMENT (NOLOCK) " & _
                                        "WHERE CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' AND CDEPT_CODE = '" + Replace(.cDeptCode, "'", "''") + "' ", {})
                llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                If llRtn > 0 Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSUSED"))
                    Exit Try
                End If

                ' A is any child whose CPARENT_DEPT is the department being deleted, and B is that
                ' department itself. Because of the B.LACTIVE_FLAG = 1 filter, an inactive
                ' department that still has children passes this check.
                lcQuery = String.Format("SELECT TOP 1 1 " & _
                                        "FROM GSM_DEPARTMENT A(NOLOCK)" & _
                                        " INNER JOIN GSM_DEPARTMENT B (NOLOCK)" & _
                                        " ON A.CPROPERTY_ID = B.CPROPERTY_ID AND A.CPARENT_DEPT = B.CDEPT_CODE" & _
                                        " WHERE A.CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' AND A.CPARENT_DEPT = '" + Replace(.cDeptCode, "'", "''") + "'  AND B.LACTIVE_FLAG = 1", {})
                llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                If llRtn > 0 Then
                    loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSPARENT"))
                    Exit Try
                End If

                ' Runs only when every probe above found nothing; only the one matching row is
                ' touched, so children of a deleted inactive department keep their CPARENT_DEPT
                ' value.
                lcQuery = String.Format("DELETE GSM_DEPARTMENT WHERE CPROPERTY_ID= '{0}' AND CDEPT_CODE='{1}' ", Replace(.CPROPERTY_ID, "'", "''"), Replace(.cDeptCode, "'", "''"))
                llRtn = loDb.SqlExecNonQuery(lcQuery, loConn, False)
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
    ''' Loads the record for the form by delegating to getRecordById on a connection it owns, so the
    ''' read finishes before Finally closes it. A missing record comes back as Nothing.
    ''' </summary>
    Protected Overrides Function R_Display(ByVal poEntity As GSM00500DTO) As GSM00500DTO
        Dim loEx As R_Exception
        Dim loRtn As New GSM00500DTO
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection

        loEx = New R_Exception
        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            loRtn = getRecordById(poEntity, loConn)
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
        Return loRtn
    End Function

    ''' <summary>
    ''' Validates and writes a department through stored procedures, with rules chosen by
    ''' poCRUDMode. Any mode other than add or edit only runs the existence probe and writes
    ''' nothing.
    ''' </summary>
    Protected Overrides Sub R_Saving(ByVal poNewEntity As GSM00500DTO, ByVal poCRUDMode As R_Common.eCRUDMode)

        Dim loEx As New R_Exception
        Dim llRtn As Integer
        Dim lcQuery As String
        Dim lcCurrent As New GSM00500DTO
        Dim loDb As New R_Db
        Dim loConn As Common.DbConnection

        loConn = loDb.GetConnection()

        Try
            With poNewEntity
                'cek ada enggak
                lcQuery = String.Format("Select top 1 1 From GSM_DEPARTMENT (Nolock) Where CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' And CDEPT_CODE = '" + Replace(.cDeptCode, "'", "''") + "'", {})
                llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                ' In add mode three checks run in order: the code must be new (PSEXIST), the level
                ' must be above the parent's, and the parent must not be inactive.
                If poCRUDMode = eCRUDMode.AddMode Then
                    If llRtn > 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSEXIST"))
                        Exit Try
                    End If

                    lcQuery = String.Format("Select IDEPT_LEVEL AS iDeptLevel From GSM_DEPARTMENT (Nolock) Where CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' And CDEPT_CODE = '" + Replace(.cParentDept, "'", "''") + "'", {})
                    lcCurrent = loDb.SqlExecObjectQuery(Of GSM00500DTO)(lcQuery, loConn, False).FirstOrDefault

                    ' The new level must be strictly greater than the stored parent level: with a
                    ' parent at level 1, levels 2 and up pass and level 1 gives PSCOMPARE. If the
                    ' parent code matches no row, lcCurrent is Nothing and reading its level
                    ' throws; the catch then records that exception instead of a PSCOMPARE
                    ' message.
                    If Not (.iDeptLevel > lcCurrent.iDeptLevel) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSCOMPARE"))
                        Exit Try
                    End If

                    lcQuery = String.Format(" SELECT TOP 1 1 FROM GSM_DEPARTMENT B (NOLOCK) " & _
                                            " WHERE B.CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "'  AND B.CDEPT_CODE = '" + Replace(.cParentDept, "'", "''") + "' " & _
                                            " AND B.LACTIVE_FLAG = 0 ", {})
                    llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                    ' The probe returns only 0 or 1, so testing for 1 here behaves like the > 0
                    ' tests elsewhere.
                    If llRtn = 1 Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSPARENTACTIVE"))
                        Exit Try
                    End If

                    ' Arguments are positional, so their order must match the procedure's
                    ' parameters. Booleans are sent as '1' or '0', and iDeptLevel is the only
                    ' unquoted value. The sixth argument is a literal empty string here rather
                    ' than .cCenterCode, and cCreateBy is the last argument.
                    lcQuery = String.Format("EXEC RSP_GSM_DEPARTMENT_ADD '{0}','{1}','{2}','{3}',{4},'{5}','{6}','{7}','{8}','{9}'", Replace(.CPROPERTY_ID, "'", "''"), Replace(.cParentDept, "'", "''"), Replace(.cDeptCode, "'", "''"), Replace(.cDeptName, "'", "''"), .iDeptLevel, "", IIf(.lEveryoneFlag = True, "1", "0"), IIf(.lActiveFlag = True, "1", "0"), Replace(.cNonActiveDate, "'", "''"), Replace(.cCreateBy, "'", "''"))
                    loDb.SqlExecNonQuery(lcQuery, loConn, False)
                ElseIf poCRUDMode = eCRUDMode.EditMode Then
                    ' In edit mode the record must exist (PSNOTFOUND). Any change to the active
                    ' flag is then checked against the stored flag, and the level rule comes last.
                    If llRtn = 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSNOTFOUND"))
                        Exit Try
                    End If

                    lcQuery = String.Format("Select CPROPERTY_ID as CPROPERTY_ID,LACTIVE_FLAG as lActiveFlag From GSM_DEPARTMENT (Nolock) Where CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' And CDEPT_CODE = '" + Replace(.cDeptCode, "'", "''") + "'", {})
                    ' Only the stored active flag is needed here; the probe above has already
                    ' established that the row exists.
                    lcCurrent = loDb.SqlExecObjectQuery(Of GSM00500DTO)(lcQuery, loConn, False).FirstOrDefault

                    ' Only a change of the active flag triggers these checks. Deactivating is
                    ' refused while any active child exists (PSCHECKCHILD). Activating is refused
                    ' while the parent named in the request is inactive (PSCHECKACTIVE). Saving
                    ' with the flag unchanged skips both.
                    If .lActiveFlag <> lcCurrent.lActiveFlag Then
                        If .lActiveFlag = False Then
                            lcQuery = String.Format("Select top 1 1 From GSM_DEPARTMENT (Nolock) Where CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' And CPARENT_DEPT = '" + Replace(.cDeptCode, "'", "''") + "' AND LACTIVE_FLAG = 1", {})
                            llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                            If llRtn = 1 Then
                                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSCHECKCHILD"))
                                Exit Try
                            End If
                        ElseIf .lActiveFlag = True Then
                            lcQuery = String.Format("Select top 1 1 From GSM_DEPARTMENT (Nolock) Where CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' And CDEPT_CODE = '" + Replace(.cParentDept, "'", "''") + "' AND LACTIVE_FLAG = 0", {})
                            llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

                            If llRtn = 1 Then
                                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSCHECKACTIVE"))
                                Exit Try
                            End If
                        End If
                    End If

                    lcQuery = String.Format("Select IDEPT_LEVEL AS iDeptLevel From GSM_DEPARTMENT (Nolock) Where CPROPERTY_ID = '" + Replace(.CPROPERTY_ID, "'", "''") + "' And CDEPT_CODE = '" + Replace(.cParentDept, "'", "''") + "'", {})
                    lcCurrent = loDb.SqlExecObjectQuery(Of GSM00500DTO)(lcQuery, loConn, False).FirstOrDefault

                    ' Here a parent code with no row skips the level rule instead of throwing;
                    ' otherwise the level must still be greater than the parent's.
                    If lcCurrent IsNot Nothing AndAlso Not (.iDeptLevel > lcCurrent.iDeptLevel) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSCOMPARE"))
                        Exit Try
                    End If

                    ' Same positional layout as the add call, except that .cCenterCode is sent as
                    ' the sixth argument and cUpdateBy as the last.
                    lcQuery = String.Format("EXEC RSP_GSM_DEPARTMENT_EDIT '{0}','{1}','{2}','{3}',{4},'{5}','{6}','{7}','{8}','{9}'", Replace(.CPROPERTY_ID, "'", "''"), Replace(.cParentDept, "'", "''"), Replace(.cDeptCode, "'", "''"), Replace(.cDeptName, "'", "''"), .iDeptLevel, Replace(.cCenterCode, "'", "''"), IIf(.lEveryoneFlag = True, "1", "0"), IIf(.lActiveFlag = True, "1", "0"), Replace(.cNonActiveDate, "'", "''"), Replace(.cUpdateBy, "'", "''"))
                    loDb.SqlExecNonQuery(lcQuery, loConn, False)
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
    ''' Reactivates one department and returns it as re-read from the database. Two parents are
    ''' checked: the stored parent, found through the self-join on CPARENT_DEPT, must not be
    ''' inactive (PSCHECKACTIVATE). The parent code sent in poParam must not be inactive either
    ''' (PSCHECKACTIVE).
    ''' </summary>
    Function ActivateProcess(ByVal poParam As GSM00500DTO) As GSM00500DTO
        Dim lcQuery As String
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim llRtn As Integer
        Dim loCurrRecord As New GSM00500DTO

        loEx = New R_Exception
        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            lcQuery = String.Format("SELECT TOP 1 1 " & _
                                    "FROM GSM_DEPARTMENT A (NOLOCK) " & _
                                    " INNER JOIN GSM_DEPARTMENT B (NOLOCK)  " & _
                                    " on A.CPROPERTY_ID = B.CPROPERTY_ID AND A.CPARENT_DEPT = B.CDEPT_CODE " & _
                                    " WHERE  A.CPROPERTY_ID = '" + Replace(poParam.CPROPERTY_ID, "'", "''") + "' " & _
                                    " AND A.CDEPT_CODE ='" + Replace(poParam.cDeptCode, "'", "''") + "' " & _
                                    " AND B.LACTIVE_FLAG = 0", {})
            llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault
            If llRtn > 0 Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSCHECKACTIVATE"))
                Exit Try
            End If

            lcQuery = String.Format("Select top 1 1 From GSM_DEPARTMENT (Nolock) Where CPROPERTY_ID = '" + Replace(poParam.CPROPERTY_ID, "'", "''") + "' And CDEPT_CODE = '" + Replace(poParam.cParentDept, "'", "''") + "' AND LACTIVE_FLAG = 0", {})
            llRtn = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault
            If llRtn = 1 Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSCHECKACTIVE"))
                Exit Try
            End If

            ' Sets the flag, clears CNON_ACTIVE_DATE and stamps the update user and server time
            ' with a direct UPDATE. It runs whether or not the department was already active.
            lcQuery = String.Format("UPDATE GSM_DEPARTMENT SET LACTIVE_FLAG = 1 ,CNON_ACTIVE_DATE='',CUPDATE_BY='" & Replace(poParam.cUpdateBy, "'", "''") & "',DUPDATE_DATE=GETDATE() WHERE CPROPERTY_ID = '" & Replace(poParam.CPROPERTY_ID, "'", "''") & "' AND CDEPT_CODE = '" & Replace(poParam.cDeptCode, "'", "''") & "'", {})
            llRtn = loDb.SqlExecNonQuery(lcQuery, loConn, False)
            ' Read back on the same connection before Finally closes it, so the caller gets the
            ' stored values, including the new update stamp. The result is Nothing if the code
            ' matched no row.
            loCurrRecord = getRecordById(poParam, loConn)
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
        Return loCurrRecord
    End Function

    ''' <summary>
    ''' Supplies the center combo with the active centers of the property, mapped into the cCode and
    ''' cDesc fields of the streaming DTO.
    ''' </summary>
    Public Function getCmbCenterCode(ByVal poParam As GSM00500DTO) As List(Of GSM00500StreamingDTO)
        Dim lcQuery As String
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim loResult As New List(Of GSM00500StreamingDTO)

        loEx = New R_Exception
        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            lcQuery = String.Format("SELECT CCENTER_CODE as cCode, CCENTER_NAME as cDesc FROM GSM_CENTER (NOLOCK) WHERE CPROPERTY_ID = '" & Replace(poParam.CPROPERTY_ID, "'", "''") & "' AND LACTIVE_FLAG = 1", {})
            loResult = loDb.SqlExecObjectQuery(Of GSM00500StreamingDTO)(lcQuery, loConn, False)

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
        Return loResult
    End Function

    ''' <summary>
    ''' Returns 1 when at least one department of the property, active or not, names
    ''' poParam.cDeptCode as its parent, and 0 otherwise.
    ''' </summary>
    Public Function CheckLevelChild(ByVal poParam As GSM00500DTO) As Integer
        Dim lcQuery As String
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim llResult As Integer

        loEx = New R_Exception
        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            lcQuery = String.Format("SELECT TOP 1 1 " & _
                                    "FROM GSM_DEPARTMENT (NOLOCK) " & _
                                    "WHERE CPROPERTY_ID = '" & Replace(poParam.CPROPERTY_ID, "'", "''") & "' " & _
                                    "AND CPARENT_DEPT = '" & Replace(poParam.cDeptCode, "'", "''") & "'", {})
            llResult = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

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

        Return llResult
    End Function

    ''' <summary>
    ''' Seeds departments for a property on first use. The procedure runs only when the property has
    ''' no department rows at all, so repeat calls do nothing once any row exists. pcCompId is used
    ''' as the property id.
    ''' </summary>
    Public Sub InitializeDepartment(ByVal pcCompId As String, ByVal pcUserId As String)
        Dim lcQuery As String
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim llResult As Integer

        loEx = New R_Exception
        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            lcQuery = String.Format("SELECT TOP 1 1 " & _
                                    "FROM GSM_DEPARTMENT (NOLOCK) " & _
                                    "WHERE CPROPERTY_ID = '" & Replace(pcCompId, "'", "''") & "'", {})
            llResult = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

            If llResult = 0 Then
                lcQuery = String.Format("EXEC RSP_GSM_DEPARTMENT_FIRST_TIME '" & Replace(pcCompId, "'", "''") & "','" & Replace(pcUserId, "'", "''") & "'", {})
                llResult = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault
            End If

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

#Region "Batch Process"
    ''' <summary>
    ''' Runs the Excel upload job: the rows arrive serialized in BigObject, the options in
    ''' UserParameters, and the job identity (company, user, GUID) in Key.
    ''' </summary>
    Public Sub R_BatchProcess(ByVal poBatchProcessPar As R_Common.R_BatchProcessPar) Implements R_Common.R_IBatchProcess.R_BatchProcess
        Dim loEx As New R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim lcQuery As String
        Dim loResult As List(Of ExcelDTO)

        loDb = New R_Db()

        Try
            ' Parameter keys are matched case-insensitively. The values stay typed as Object and
            ' are turned into text with CStr when placed in the procedure call.
            Dim lcUploadEncKey As Object = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("encKey", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
            Dim llOverwrite As Object = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("lOverwrite", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value
            Dim lcPropertyId As Object = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cPropertyId", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value

            ' The connection is opened inside the scope so that it enlists in the transaction. If
            ' any step throws before Complete, disposing the scope rolls back the bulk insert, the
            ' upload procedure and the status write together.
            Using loTx As New TransactionScope()
                loConn = loDb.GetConnection()
                loResult = DirectCast(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of ExcelDTO))
                ' #RAW_DATA is a session temp table visible only on this connection, so the
                ' CREATE, the bulk insert and RSP_UPLOAD_DEPARTMENT must all share loConn. It is
                ' sized for 8-character codes and inactive date and 50-character names.
                lcQuery = " CREATE TABLE #RAW_DATA ( " & _
                            "    SequenceNo             INT, " & _
                            "    ParentDepartment       VARCHAR(8), " & _
                            "    DepartmentLevel        INT, " & _
                            "    DepartmentCode         VARCHAR(8), " & _
                            "    DepartmentName         NVARCHAR(50), " & _
                            "    IsAvailableForEveryone BIT, " & _
                            "    IsActive               BIT, " & _
                            "    InactiveDate           VARCHAR(8) )"

                loDb.SqlExecNonQuery(lcQuery, loConn, False)
                ' The bulk insert takes the concrete SqlConnection, so this path depends on R_Db
                ' handing out a SQL Server connection; the cast throws otherwise.
                loDb.R_BulkInsert(Of ExcelDTO)(DirectCast(loConn, SqlClient.SqlConnection), "#RAW_DATA", loResult, Nothing)

                ' The procedure reads #RAW_DATA itself. It also receives the property, the job's
                ' user and GUID, the encryption key and the overwrite option as text.
                lcQuery = String.Format("EXEC RSP_UPLOAD_DEPARTMENT '{0}','{1}','{2}','{3}','{4}' ", _
                                        Replace(CStr(lcPropertyId), "'", "''"), _
                                        poBatchProcessPar.Key.USER_ID, _
                                        poBatchProcessPar.Key.KEY_GUID, _
                                        Replace(CStr(lcUploadEncKey), "'", "''"), _
                                        Replace(CStr(llOverwrite), "'", "''"))
                loDb.SqlExecNonQuery(lcQuery, loConn, False)

                ' Writes the completion status keyed by company, user and GUID. The write sits
                ' inside the transaction, so a rollback removes it as well.
                lcQuery = String.Format("EXEC RSP_WriteUploadProcessStatus '{0}','{1}','{2}',{3},'{4}',{5}", _
                        poBatchProcessPar.Key.COMPANY_ID, _
                        poBatchProcessPar.Key.USER_ID, _
                        poBatchProcessPar.Key.KEY_GUID, _
                        1, _
                        String.Format("Process Complete", {}), _
                        1)
                loDb.SqlExecNonQuery(lcQuery, loConn, False)

                ' Without this call the scope rolls back on dispose, even when every statement
                ' succeeded.
                loTx.Complete()
            End Using
        Catch ex As Exception
            ' The error is rethrown after cleanup, so a failed upload reaches the caller.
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
#End Region

#Region "Initialize Structure"
    ''' <summary>
    ''' Returns True only when the property has at least one department below level 0 with
    ''' NNUMBER_OF_USE = 0 and has no rows in any of the transaction tables checked. Otherwise it
    ''' returns False, and a failed query is thrown instead.
    ''' </summary>
    Function CheckLoad(ByVal pcCompId As String) As Boolean
        Dim lcQuery As String
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim llRtn As Boolean

        loEx = New R_Exception
        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            ' Without TOP, several matching departments return several 1s, and FirstOrDefault
            ' takes the first. No match gives the default 0, so the result is False.
            lcQuery = String.Format("SELECT 1 " & _
                                    "FROM GSM_DEPARTMENT (NOLOCK) " & _
                                    "WHERE CPROPERTY_ID = '" & Replace(pcCompId, "'", "''") & "' " & _
                                    " AND IDEPT_LEVEL > 0 " & _
                                    "AND NNUMBER_OF_USE = 0 " & _
                                    "AND NOT EXISTS (SELECT TOP 1 1 FROM GSM_TRANSACTION_NUMBER (NOLOCK) WHERE CPROPERTY_ID = '" & Replace(pcCompId, "'", "''") & "') " & _
                                    "AND NOT EXISTS (SELECT TOP 1 1 FROM GSM_TRANSACTION_APPROVAL (NOLOCK) WHERE CPROPERTY_ID = '" & Replace(pcCompId, "'", "''") & "') " & _
                                    "AND NOT EXISTS (SELECT TOP 1 1 FROM GSM_TRANSACTION_DEPARTMENT  (NOLOCK) WHERE CPROPERTY_ID = '" & Replace(pcCompId, "'", "''") & "') " & _
                                    "AND NOT EXISTS(SELECT TOP 1 1 FROM GSM_TRANSACTION_DEPARTMENT (NOLOCK) WHERE CPROPERTY_ID = '" & Replace(pcCompId, "'", "''") & "')", {})
            Dim llResult As Integer = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

            If llResult = 1 Then
                llRtn = True
            Else
                llRtn = False
            End If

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

        Return llRtn
    End Function
#End Region

    ''' <summary>
    ''' Moves a department under poParam.cParentDept through the stored procedure of the same name.
    ''' It then re-reads the record on the same connection, so the result shows what the procedure
    ''' stored.
    ''' </summary>
    Public Function RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal poParam As GSM00500DTO) As GSM00500DTO
        Dim lcQuery As String
        Dim loEx As R_Exception
        Dim loDb As R_Db
        Dim loConn As Common.DbConnection
        Dim llRtn As GSM00500DTO = New GSM00500DTO

        loEx = New R_Exception
        loDb = New R_Db()
        loConn = loDb.GetConnection()

        Try
            lcQuery = String.Format("exec RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT '" & Replace(poParam.CPROPERTY_ID, "'", "''") & "','" & Replace(poParam.cDeptCode, "'", "''") & "','" & Replace(poParam.cParentDept, "'", "''") & "','" & Replace(poParam.cUpdateBy, "'", "''") & "'  ", {})
            ' The procedure's first returned value is read, but what the method returns is the
            ' re-read record below.
            Dim llResult As Integer = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault

            llRtn = getRecordById(poParam, loConn)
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
        Return llRtn
    End Function
    ''' <summary>
    ''' Fills the property combo from the RFT_GET_USER_PROPERTY_LIST table-valued function for the
    ''' given company and user. The N prefix sends both values as Unicode literals.
    ''' </summary>
    Public Function getComboPropertyList(ByVal poParam As GSM00500DTO) As List(Of GSM00500CommonDTO)
        Dim lcQuery As String
        Dim loEx As R_Exception = New R_Exception
        Dim loDb As R_Db = New R_Db()
        Dim loConn As Common.DbConnection = Nothing
        Dim loResult As New List(Of GSM00500CommonDTO)

        Try
            ' The connection is opened inside Try here, so a failure to connect is collected into
            ' loEx and thrown like any query error. loConn starts as Nothing so that Finally can
            ' still test it.
            loConn = loDb.GetConnection()

            lcQuery = String.Format("SELECT CPROPERTY_ID as CCODE, CPROPERTY_NAME as CDESC FROM RFT_GET_USER_PROPERTY_LIST (N'{0}', N'{1}')", Replace(poParam.cCompanyId, "'", "''"), Replace(poParam.cUserId, "'", "''"))
            loResult = loDb.SqlExecObjectQuery(Of GSM00500CommonDTO)(lcQuery, loConn, False)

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

End Class
