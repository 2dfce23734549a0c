' Serves a screen that chooses which departments a transaction code is limited to. Two read
' methods return the department tree, with each department marked as linked or not, and the code's
' current restrict flag. The batch entry point then rewrites both. It sets the flag, deletes every
' department link for the code and inserts one link per deserialized entity. It reports progress
' through a stored procedure keyed by the batch GUID. Every statement is built as SQL text, and
' each value is first passed through EscapeSql.
Imports R_Common
Imports R_BackEnd
Imports System.Data.Common
Imports System.Transactions
Imports GSM01000Common

Public Class GSM01001Cls
    Implements R_Common.R_IBatchProcess

#Region "restrict"
    ''' <summary>
    ''' Returns every department of the property, ordered by HLVL, each marked by whether it is
    ''' linked to the given transaction code. Errors are gathered into loEx and rethrown after the
    ''' Try, so a failure never returns a partial list.
    ''' </summary>
    Public Function getListDepartment(ByVal pcCompId As String, ByVal pcTransCd As String) As List(Of GSM01000DeptListDTO)
        Dim lcQuery As String
        Dim lcDbKey As String = ""

        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection

        loConn = loDb.GetConnection(lcDbKey)

        Dim loResult As New List(Of GSM01000DeptListDTO)

        Try
            ' LSELECTED relies on NULL comparison. When the first left join finds no link row,
            ' B.CDEPT_CODE is NULL, the CASE match is unknown and ELSE gives 0. When a link
            ' exists, the code equals itself and gives 1. PARENT_DEPT and CNODE_NAME build
            ' "[level] code - name" labels from trimmed columns. The parent label comes through
            ' the second self join on CPARENT_DEPT.
            lcQuery = String.Format("SELECT  A.CPROPERTY_ID,A.IDEPT_LEVEL,A.CDEPT_CODE,A.CDEPT_NAME,A.CPARENT_DEPT  " + _
                                    " , LSELECTED = CAST((CASE B.CDEPT_CODE WHEN B.CDEPT_CODE THEN 1 ELSE 0 END)AS BIT) " + _
                                    " , PARENT_DEPT = '[' + (LTRIM(RTRIM(C.IDEPT_LEVEL))) + ']' + (LTRIM(RTRIM(A.CPARENT_DEPT)) + ' - ' + LTRIM(RTRIM(C.CDEPT_NAME)))  " + _
                                    "  , CNODE_NAME = '[' + (LTRIM(RTRIM(A.IDEPT_LEVEL))) + '] ' + (LTRIM(RTRIM(A.CDEPT_CODE)) + ' - ' + LTRIM(RTRIM(A.CDEPT_NAME))) " + _
                                    " FROM GSM_DEPARTMENT A (NOLOCK) " + _
                                    " LEFT JOIN GSM_TRANSACTION_DEPARTMENT B (NOLOCK) ON A.CPROPERTY_ID = B.CPROPERTY_ID AND A.CDEPT_CODE = B.CDEPT_CODE AND B.CTRANSACTION_CODE = '" + EscapeSql(pcTransCd) + "' " + _
                                    " LEFT JOIN GSM_DEPARTMENT C (NOLOCK) ON A.CPROPERTY_ID = C.CPROPERTY_ID AND  A.CPARENT_DEPT = C.CDEPT_CODE " + _
                                    " WHERE A.CPROPERTY_ID = '" + EscapeSql(pcCompId) + "' " + _
                                    " ORDER BY A.HLVL ASC")

            loResult = loDb.SqlExecObjectQuery(Of GSM01000DeptListDTO)(lcQuery, loConn, True)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult

    End Function

    ''' <summary>
    ''' Reads LRESTRICT_EMP_BY_DEPT for one property and transaction code. When no row matches,
    ''' FirstOrDefault yields False, so an unknown code reads as not restricted.
    ''' </summary>
    Public Function getRestrictFlag(ByVal pcCompId As String, ByVal pcTransCd As String) As Boolean
        Dim lcQuery As String
        Dim lcDbKey As String = ""

        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection

        loConn = loDb.GetConnection(lcDbKey)

        Dim loResult As Boolean

        Try
            lcQuery = String.Format("SELECT CAST(LRESTRICT_EMP_BY_DEPT AS BIT) FROM GSM_TRANSACTION_CODE(NOLOCK)  WHERE CPROPERTY_ID = '" + EscapeSql(pcCompId) + "' AND CTRANSACTION_CODE = '" + EscapeSql(pcTransCd) + "'")

            loResult = loDb.SqlExecObjectQuery(Of Boolean)(lcQuery, loConn, True).FirstOrDefault()

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

        Return loResult

    End Function

#End Region


#Region "Save Batch"
    ''' <summary>
    ''' Reads its settings from UserParameters, matching keys case-insensitively. The department
    ''' list arrives serialized in BigObject. The steps run in a fixed order: flag update, delete of
    ''' all links, per-entity status and insert, then a final status.
    ''' </summary>
    Public Sub R_BatchProcess(ByVal poBatchProcessPar As R_Common.R_BatchProcessPar) Implements R_Common.R_IBatchProcess.R_BatchProcess
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loConn As DbConnection
        Dim lcQuery As String

        loConn = loDb.GetConnection("")
        Dim lnRowAffected As Integer
        Try
            ' Complete is reached only after the last status write. An exception at any earlier
            ' step leaves the scope incomplete, so its transaction is rolled back when the Using
            ' block disposes it.
            Using loTran As New TransactionScope(TransactionScopeOption.Required)
                Dim lcCompanyId As Object = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cPropertyId", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault().Value
                Dim lcUpdateBy As Object = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cUpdateBy", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault().Value
                Dim lcTransCode As Object = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("cTransactionCode", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault().Value
                Dim ldDate As Object = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("dDate", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault().Value
                Dim llRestrict As Object = poBatchProcessPar.UserParameters.Where(Function(x) x.Key.Equals("lRestrict", StringComparison.InvariantCultureIgnoreCase)).FirstOrDefault().Value
                Dim loResult As New Dictionary(Of String, String)
                Dim lcProcessString As String
                Dim lnProcessStatus As Integer = 1
                Dim loEntities As New List(Of GSM01000CommonDTO)

                loEntities = R_Utility.Deserialize(poBatchProcessPar.BigObject)

                lcQuery = String.Format("UPDATE GSM_TRANSACTION_CODE SET LRESTRICT_EMP_BY_DEPT = '" + EscapeSql(llRestrict.ToString) + "',CUPDATE_BY='" + EscapeSql(lcUpdateBy) + "',DUPDATE_DATE=GETDATE() " +
                          "WHERE CPROPERTY_ID = '" + EscapeSql(lcCompanyId) + "' AND CTRANSACTION_CODE = '" + EscapeSql(lcTransCode) + "' ")
                lnRowAffected = loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                ' Existing links are removed before the list is rebuilt from the entities, so any
                ' department absent from the list loses its link. An empty list leaves the code
                ' with no departments.
                lcQuery = String.Format("DELETE GSM_TRANSACTION_DEPARTMENT WHERE CPROPERTY_ID = '" + EscapeSql(lcCompanyId) + "' AND CTRANSACTION_CODE = '" + EscapeSql(lcTransCode) + "'")
                lnRowAffected = loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                For Each loEntity In loEntities
                    ' Progress is written before each insert using a running counter. For three
                    ' entities the statuses are 1, 2 and 3, with messages "Saving 1" to "Saving
                    ' 3". The completion call below then sends 4.
                    lcProcessString = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}'"
                    lcQuery = String.Format(lcProcessString, EscapeSql(lcCompanyId), EscapeSql(lcUpdateBy), EscapeSql(poBatchProcessPar.Key.KEY_GUID.Trim()), lnProcessStatus, "Saving " & lnProcessStatus)
                    lnRowAffected = loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)

                    With loEntity
                        lcQuery = String.Format("INSERT INTO GSM_TRANSACTION_DEPARTMENT (CPROPERTY_ID,CTRANSACTION_CODE,CDEPT_CODE,CUPDATE_BY,DUPDATE_DATE,CCREATE_BY,DCREATE_DATE) VALUES ('" + EscapeSql(lcCompanyId) + "','" + EscapeSql(lcTransCode) + "','" + EscapeSql(.cDeptCode) + "','" + EscapeSql(lcUpdateBy) + "',GETDATE(),'" + EscapeSql(lcUpdateBy) + "',GETDATE())")
                        lnRowAffected = loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                        lnProcessStatus += 1
                    End With

                Next
                'Save Complete
                lcProcessString = "exec RSP_WriteUploadProcessStatus '{0}', '{1}', '{2}', '{3}', '{4}', '{5}'"
                ' The completion call passes a sixth argument of 1, which the per-row calls omit.
                ' For an empty list it is the only status written, with step 1.
                lcQuery = String.Format(lcProcessString, EscapeSql(lcCompanyId), EscapeSql(lcUpdateBy), EscapeSql(poBatchProcessPar.Key.KEY_GUID.Trim()), lnProcessStatus, "Save Complete", 1)
                loDb.SqlExecNonQuery(lcQuery, loConn, False, 0)
                loTran.Complete()
            End Using
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The Finally block closes and disposes the connection whether or not the save failed.
            ' Errors gathered in loEx are rethrown only after that cleanup.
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

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a single-quoted SQL literal; for
    ''' example, it's becomes it''s. Nothing becomes an empty string, and any other object is
    ''' escaped through its ToString.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal poValue As Object) As String
        If poValue Is Nothing Then
            Return ""
        End If
        Return poValue.ToString().Replace("'", "''")
    End Function

End Class
