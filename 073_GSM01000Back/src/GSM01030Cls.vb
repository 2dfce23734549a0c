' Keeps rows of GSM_TRANSACTION_PARAM, keyed by property id, transaction code and code, through
' single-row display, delete, add or edit with an existence check, a per-transaction listing and a
' batch upload of deserialized Excel rows. The inherited R_BusinessObject base calls the
' R_Display, R_Saving and R_Deleting overrides. getTransParam is a public list query, and
' R_BatchProcess implements R_IBatchProcess. Each data method builds its own R_Db and connection,
' collects caught exceptions in an R_Exception and raises them at the end. The two shared helpers
' either quote values for string-built SQL or bind them as command parameters.
Imports R_Common
Imports R_BackEnd
Imports GSM01000Common
Imports System.Transactions
Imports GSM01000BackResources

Public Class GSM01030Cls
    Inherits R_BusinessObject(Of GSM01030ParamDTO)
    Implements R_IBatchProcess

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' literal in the string-built
    ''' queries; for example O'Brien becomes O''Brien. Nothing becomes an empty string, so a missing
    ''' key field compares against '' rather than NULL.
    ''' </summary>
    Private Shared Function EscapeSqlValue(poValue As Object) As String
        If poValue Is Nothing Then
            Return ""
        End If
        Return poValue.ToString().Replace("'", "''")
    End Function

    Private Shared Sub AddCommandParameter(poCommand As System.Data.Common.DbCommand, pcName As String, poValue As Object)
        Dim loParam As System.Data.Common.DbParameter = poCommand.CreateParameter()
        loParam.ParameterName = pcName
        ' Nothing is turned into DBNull.Value so the column receives SQL NULL; the provider infers
        ' the parameter type from the runtime value.
        loParam.Value = If(poValue, DBNull.Value)
        poCommand.Parameters.Add(loParam)
    End Sub

    ''' <summary>
    ''' Removes the one row matching all three key parts. A key that matches no row deletes nothing
    ''' and raises no error here.
    ''' </summary>
    Protected Overrides Sub R_Deleting(poEntity As GSM01030ParamDTO)
        'R_Exception and R_Db instance
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As System.Data.Common.DbConnection

        Dim lcQuery As String

        loConn = loDb.GetConnection()

        Try
            ' String.Format has no placeholders here, so the whole statement comes from
            ' concatenation. Each key value is quoted through EscapeSqlValue.
            lcQuery = String.Format("Delete GSM_TRANSACTION_PARAM where CPROPERTY_ID = '" & EscapeSqlValue(poEntity.CPROPERTY_ID) & _
                "' And CTRANSACTION_CODE = '" & EscapeSqlValue(poEntity.cTransactionCode) & _
                "' And CCODE = '" & EscapeSqlValue(poEntity.cCode) & "'")
            loDb.SqlExecNonQuery(lcQuery, loConn, True, 0)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Unlike the other methods, delete errors are raised through the service-exception
        ' conversion.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Reads one row by its full key. The columns are aliased to the same spellings as the DTO
    ''' members they fill.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As GSM01030ParamDTO) As GSM01030ParamDTO
        'R_Exception and R_Db instance
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As System.Data.Common.DbConnection
        Dim lcQuery As String

        loConn = loDb.GetConnection()

        Dim loResult As GSM01030ParamDTO

        Try

            With poEntity
                lcQuery = String.Format(" Select CCODE As cCode," & _
                    "CDESCRIPTION As cDescription," & _
                    "IUSER_LEVEL As iUserLevel," & _
                    "IVALUE As iValue ," & _
                    "LACTIVE_FLAG As lActiveFlag," & _
                    "CUPDATE_BY As cUpdateBy," & _
                    "DUPDATE_DATE As dUpdateDate" & _
                    " from GSM_TRANSACTION_PARAM " & _
                    "where CPROPERTY_ID = '{0}'" & _
                    " AND CTRANSACTION_CODE = '{1}'" & _
                    " AND CCODE ='{2}'", _
                    EscapeSqlValue(.CPROPERTY_ID), _
                    EscapeSqlValue(.cTransactionCode), _
                    EscapeSqlValue(.cCode))

                ' FirstOrDefault yields Nothing when no row matches, so callers must handle a
                ' Nothing result for a missing key.
                loResult = loDb.SqlExecObjectQuery(Of GSM01030ParamDTO)(lcQuery, loConn, True).FirstOrDefault
            End With

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()


        Return loResult
    End Function

    ''' <summary>
    ''' Add and edit share one existence probe. EditMode requires that the row exists, and every
    ''' other mode requires that it does not; both failures report resource error PS011.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As GSM01030ParamDTO, poCRUDMode As R_Common.eCRUDMode)
        'R_Exception and R_Db instance

        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As System.Data.Common.DbConnection
        Dim lcQuery As String
        Dim liDummy As Integer

        loConn = loDb.GetConnection()


        Try
            'Execute the record id is exist data in database
            With poNewEntity

                ' TOP 1 1 returns a single 1 when a row with this key exists and no rows
                ' otherwise.
                lcQuery = String.Format("select TOP 1 1 " &
                                            "from GSM_TRANSACTION_PARAM " &
                                            "where CPROPERTY_ID = '" & EscapeSqlValue(poNewEntity.CPROPERTY_ID) &
                                            "' And CTRANSACTION_CODE = '" & EscapeSqlValue(poNewEntity.cTransactionCode) &
                                            "' And CCODE = '" & EscapeSqlValue(poNewEntity.cCode) & "'")

                ' With no rows, FirstOrDefault gives the Integer default 0, so liDummy is 1 for an
                ' existing key and 0 for a new one.
                liDummy = loDb.SqlExecObjectQuery(Of Integer)(lcQuery, loConn, False).FirstOrDefault
            End With

            'saving data based on CRUD Mode
            Select Case poCRUDMode
                Case R_Common.eCRUDMode.EditMode
                    ' An edit of a row that is not there is refused, and no UPDATE runs.
                    If liDummy = 0 Then 'error if data was not available
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS011"))
                    Else
                        With poNewEntity
                            ' The update stamp comes from the database function for the company,
                            ' not from the client clock, and it is computed in the same batch as
                            ' the UPDATE. The company id is embedded as a quoted Unicode literal.
                            lcQuery = " DECLARE @DATENOW DATETIME = " &
                                        "dbo.RFN_GET_DB_TODAY (N'" + EscapeSqlValue(.cCompanyId) + "')  " &
                                        "UPDATE GSM_TRANSACTION_PARAM " &
                                        "SET LACTIVE_FLAG = {0}, " & _
                                        "IUSER_LEVEL = {1}, " & _
                                        "IVALUE = {2}, " &
                                        "CUPDATE_BY = '{3}', " &
                                        "DUPDATE_DATE = @DATENOW " &
                                        "WHERE CPROPERTY_ID = '{5}' " &
                                        "AND CTRANSACTION_CODE = '{6}' " &
                                        "AND CCODE = '{7}'"

                            ' Numeric fields go in unquoted. lActiveFlag True becomes 1 and False
                            ' becomes 0 through Convert.ToInt16, so the SET clause reads
                            ' LACTIVE_FLAG = 1 or 0.
                            lcQuery = String.Format(lcQuery,
                                                    Convert.ToInt16(.lActiveFlag),
                                                    .iUserLevel,
                                                    .iValue,
                                                    EscapeSqlValue(.cUpdateBy),
                                                    .dUpdateDate,
                                                    EscapeSqlValue(.CPROPERTY_ID),
                                                    EscapeSqlValue(.cTransactionCode),
                                                    EscapeSqlValue(.cCode))

                            loDb.SqlExecNonQuery(lcQuery, loConn, True, 0)
                        End With
                    End If
                ' Every mode other than EditMode lands here, including add. A key that already
                ' exists is rejected with the same PS011 error.
                Case Else
                    If liDummy = 1 Then 'error if data was available
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS011"))
                    Else
                        With poNewEntity
                            ' The insert is fully parameterized. @DATENOW is derived from
                            ' @CCOMPANY_ID by the database function and written to both the update
                            ' and create date columns.
                            lcQuery = " DECLARE @DATENOW DATETIME = " &
                                        "dbo.RFN_GET_DB_TODAY (@CCOMPANY_ID)  " &
                                        "INSERT INTO GSM_TRANSACTION_PARAM " &
                                        "(CPROPERTY_ID, CTRANSACTION_CODE, CCODE, CDESCRIPTION, LACTIVE_FLAG, IUSER_LEVEL, IVALUE, CUPDATE_BY, DUPDATE_DATE, CCREATE_BY, DCREATE_DATE) " &
                                        "VALUES (@CPROPERTY_ID, @CTRANSACTION_CODE, @CCODE, @CDESCRIPTION, @LACTIVE_FLAG, @IUSER_LEVEL, @IVALUE, @CUSER_ID, @DATENOW, @CUSER_ID, @DATENOW)"

                            ' The command is run directly on loConn rather than through R_Db, so
                            ' the connection must be opened here first.
                            If loConn.State <> ConnectionState.Open Then
                                loConn.Open()
                            End If

                            Using loCmd As System.Data.Common.DbCommand = loConn.CreateCommand()
                                loCmd.CommandText = lcQuery
                                AddCommandParameter(loCmd, "@CCOMPANY_ID", .cCompanyId)
                                AddCommandParameter(loCmd, "@CPROPERTY_ID", .CPROPERTY_ID)
                                AddCommandParameter(loCmd, "@CTRANSACTION_CODE", .cTransactionCode)
                                AddCommandParameter(loCmd, "@CCODE", .cCode)
                                AddCommandParameter(loCmd, "@CDESCRIPTION", .cDescription)
                                AddCommandParameter(loCmd, "@LACTIVE_FLAG", Convert.ToInt16(.lActiveFlag))
                                AddCommandParameter(loCmd, "@IUSER_LEVEL", .iUserLevel)
                                AddCommandParameter(loCmd, "@IVALUE", .iValue)
                                ' One parameter, @CUSER_ID, fills both CUPDATE_BY and CCREATE_BY,
                                ' so a new row starts with identical creator and updater.
                                AddCommandParameter(loCmd, "@CUSER_ID", .cUpdateBy)
                                loCmd.ExecuteNonQuery()
                            End Using
                        End With
                    End If

            End Select

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The connection is closed and disposed whether or not the save failed. Collected
            ' errors are thrown only after this cleanup.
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
    ''' Lists every code under one property and transaction code. Since the filter fixes
    ''' CTRANSACTION_CODE, the ORDER BY effectively sorts by CCODE ascending.
    ''' </summary>
    Public Function getTransParam(poParam As GSM01030ParamDTO) As List(Of GSM01030ParamDTOnon)

        'R_Exception and R_Db instance
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As System.Data.Common.DbConnection
        Dim lcQuery As String

        loConn = loDb.GetConnection()

        Dim loResult As List(Of GSM01030ParamDTOnon)

        Try

            lcQuery = String.Format("Select CCODE As cCode," & _
                        "CDESCRIPTION As cDescription," & _
                        "IUSER_LEVEL As iUserLevel," & _
                        "IVALUE As iValue ," & _
                        "LACTIVE_FLAG As lActiveFlag," & _
                        "CUPDATE_BY As cUpdateBy," & _
                        "DUPDATE_DATE As dUpdateDate" & _
                        " from GSM_TRANSACTION_PARAM " & _
                        "where CPROPERTY_ID = '" & EscapeSqlValue(poParam.CPROPERTY_ID) & _
                        "' And CTRANSACTION_CODE = '" & EscapeSqlValue(poParam.cTransactionCode) & "' ORDER BY CTRANSACTION_CODE,CCODE ASC")

            ' Returns the materialized list; an unmatched filter gives whatever SqlExecObjectQuery
            ' returns for zero rows.
            loResult = loDb.SqlExecObjectQuery(Of GSM01030ParamDTOnon)(lcQuery, loConn, True)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult
    End Function

    ''' <summary>
    ''' Bulk-inserts uploaded rows inside one TransactionScope and writes a progress status before
    ''' each row and a completion status at the end. It needs cPropertyId, cUpdateBy,
    ''' cTransactionCode and dUpdateDate among the user parameters, and the rows serialized in
    ''' BigObject.
    ''' </summary>
    Public Sub R_BatchProcess(poBatchProcessPar As R_Common.R_BatchProcessPar) Implements R_Common.R_IBatchProcess.R_BatchProcess

        Dim lcQuery As String
        Dim lcPropertyId As Object
        Dim lcCreatedBy As Object
        Dim lcTransactionCode As Object
        Dim lcDateNow As Object
        Dim lcDictionaryValue As Dictionary(Of String, String)
        Dim lnCouting As Integer

        Dim loList As List(Of GSM01000Common.ExcelDTO)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As System.Data.Common.DbConnection

        Try
            ' The connection is obtained and opened inside the scope so it enlists in the ambient
            ' transaction. If Complete is not reached because a step throws, the inserts made in
            ' the scope are rolled back when it is disposed.
            Using scope As New TransactionScope(TransactionScopeOption.Required)
                ' Keys are matched case-insensitively, so cpropertyid or CPROPERTYID also work.
                lcPropertyId = (From lcUserParamData In poBatchProcessPar.UserParameters
                                Where lcUserParamData.Key.Equals("cPropertyId", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value

                lcCreatedBy = (From lcUserParamData In poBatchProcessPar.UserParameters
                               Where lcUserParamData.Key.Equals("cUpdateBy", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value

                lcTransactionCode = (From lcUserParamData In poBatchProcessPar.UserParameters
                               Where lcUserParamData.Key.Equals("cTransactionCode", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value

                lcDateNow = (From lcUserParamData In poBatchProcessPar.UserParameters
                             Where lcUserParamData.Key.Equals("dUpdateDate", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault.Value

                loConn = loDb.GetConnection

                lcDictionaryValue = New Dictionary(Of String, String)

                ' The step counter is 1-based. With three rows, the per-row statuses carry 1, 2
                ' and 3, and the final status carries 4.
                lnCouting = 1


                'Repetitive batch process Main Stuff
                loList = R_Utility.Deserialize(poBatchProcessPar.BigObject)
                For Each pOItemValue In loList
                    'update current Status
                    lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}'"
                    ' The fifth argument is the progress text, for example "Saving 2" for the
                    ' second row. The batch GUID is trimmed before it is quoted.
                    lcQuery = String.Format(lcQuery, EscapeSqlValue(lcPropertyId), EscapeSqlValue(lcCreatedBy), EscapeSqlValue(poBatchProcessPar.Key.KEY_GUID.Trim), lnCouting, "Saving " & CStr(lnCouting))

                    loDb.SqlExecNonQuery(lcQuery, loConn, False)

                    'insert to balance
                    With pOItemValue
                        ' LACTIVE_FLAG is fixed to 1, so every uploaded row is created active. The
                        ' property and transaction code come from the user parameters, not from
                        ' the row.
                        lcQuery = "INSERT INTO GSM_TRANSACTION_PARAM" & _
                            "(CPROPERTY_ID, CTRANSACTION_CODE,CCODE,CDESCRIPTION,LACTIVE_FLAG,IUSER_LEVEL,IVALUE,CUPDATE_BY,DUPDATE_DATE,CCREATE_BY,DCREATE_DATE) VALUES" & _
                            "(@CPROPERTY_ID,@CTRANSACTION_CODE,@CCODE,@CDESCRIPTION,1,@IUSER_LEVEL,@IVALUE,@CUSER_ID,@DDATE,@CUSER_ID,@DDATE)"

                        If loConn.State <> ConnectionState.Open Then
                            loConn.Open()
                        End If

                        Using loCmd As System.Data.Common.DbCommand = loConn.CreateCommand()
                            loCmd.CommandText = lcQuery
                            AddCommandParameter(loCmd, "@CPROPERTY_ID", If(lcPropertyId, ""))
                            AddCommandParameter(loCmd, "@CTRANSACTION_CODE", If(lcTransactionCode, ""))
                            ' A null code or description is stored as an empty string rather than
                            ' NULL, while USER_LEVEL and VALUE are passed as they are.
                            AddCommandParameter(loCmd, "@CCODE", If(CObj(.CODE), ""))
                            AddCommandParameter(loCmd, "@CDESCRIPTION", If(CObj(.DESCRIPTION), ""))
                            AddCommandParameter(loCmd, "@IUSER_LEVEL", .USER_LEVEL)
                            AddCommandParameter(loCmd, "@IVALUE", .VALUE)
                            AddCommandParameter(loCmd, "@CUSER_ID", If(lcCreatedBy, ""))
                            ' All rows share the dUpdateDate user parameter for both the update
                            ' and create dates. If that parameter is absent it becomes SQL NULL.
                            AddCommandParameter(loCmd, "@DDATE", lcDateNow)
                            loCmd.ExecuteNonQuery()
                        End Using
                    End With

                    lnCouting = lnCouting + 1
                Next

                ' The final status takes a sixth argument of 1 together with "Save Complete" and
                ' the counter, which by now is one past the last row.
                lcQuery = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}', '{5}'"
                lcQuery = String.Format(lcQuery, EscapeSqlValue(lcPropertyId), EscapeSqlValue(lcCreatedBy), EscapeSqlValue(poBatchProcessPar.Key.KEY_GUID.Trim), lnCouting, "Save Complete", 1)
                loDb.SqlExecNonQuery(lcQuery, loConn, False)

                ' Complete is called only after every insert and status write has succeeded.
                ' Without it, the scope discards the whole batch.
                scope.Complete()
            End Using
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The connection is released after the scope has ended, on success and on failure
            ' alike.
            If loConn IsNot Nothing Then
                If loConn.State <> ConnectionState.Closed Then
                    loConn.Close()
                End If
                loConn.Dispose()
                loConn = Nothing
            End If
        End Try


        ' Errors caught during the batch, including a failed insert that cancelled the
        ' transaction, are raised only after cleanup.
        loEx.ThrowExceptionIfErrors()

    End Sub
End Class
