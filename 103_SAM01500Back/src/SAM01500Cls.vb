Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports SAM01500Common

''' <summary>
''' The session locks that the login writes to SAT_LOCKING (one a company and user, checked by the
''' request inspector): list them, read one, and end one (R_Delete removes the row, so the user's
''' session ends). Nothing saves a lock here.
''' </summary>
Public Class SAM01500Cls
    Inherits R_BusinessObject(Of SAM01500DTO)

    Private Const C_QUERY As String = "SELECT A.CCOMPANY_ID, B.CCOMPANY_NAME, A.CUSER_ID, C.CUSER_NAME, A.CCOMPUTER_ID, A.DLOGIN_DATE, A.DLAST_ACTIVITY_DATE " &
        "FROM SAT_LOCKING A (NOLOCK) LEFT JOIN SAM_COMPANIES B (NOLOCK) ON B.CCOMPANY_ID = A.CCOMPANY_ID " &
        "LEFT JOIN SAM_USER C (NOLOCK) ON C.CUSER_ID = A.CUSER_ID"

    ''' <summary>
    ''' The company's session locks, by company and user, the dates as yyyy-MM-dd HH:mm:ss.
    ''' </summary>
    Public Function getLockingList(pcCompId As String) As List(Of SAM01500DTOnon)
        Dim loRtn As New List(Of SAM01500DTOnon)

        For Each loRow As SAM01500DTO In _Query(C_QUERY & " WHERE A.CCOMPANY_ID = @CCOMPANY_ID ORDER BY A.CCOMPANY_ID, A.CUSER_ID", "@CCOMPANY_ID", pcCompId)
            loRtn.Add(New SAM01500DTOnon With {.CCOMPANY_ID = loRow.CCOMPANY_ID, .CCOMPANY_NAME = loRow.CCOMPANY_NAME, .CUSER_ID = loRow.CUSER_ID,
                      .CUSER_NAME = loRow.CUSER_NAME, .CCOMPUTER_ID = loRow.CCOMPUTER_ID, .CLOGIN_DATE = _Text(loRow.DLOGIN_DATE),
                      .CLAST_ACTIVITY_DATE = _Text(loRow.DLAST_ACTIVITY_DATE)})
        Next
        Return loRtn
    End Function

    Protected Overrides Function R_Display(poEntity As SAM01500DTO) As SAM01500DTO
        Return _Query(C_QUERY & " WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CUSER_ID = @CUSER_ID",
                      "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CUSER_ID", poEntity.CUSER_ID).FirstOrDefault()
    End Function

    Protected Overrides Sub R_Saving(poNewEntity As SAM01500DTO, poCRUDMode As eCRUDMode)
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As SAM01500DTO)
        Dim loDb As New R_Db()
        loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, "DELETE FROM SAT_LOCKING WHERE CCOMPANY_ID = @CCOMPANY_ID AND CUSER_ID = @CUSER_ID",
                                                            {"@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CUSER_ID", poEntity.CUSER_ID}), True)
    End Sub

    Private Shared Function _Text(pdDate As Nullable(Of Date)) As String
        Return If(pdDate.HasValue, pdDate.Value.ToString("yyyy-MM-dd HH:mm:ss"), "")
    End Function

    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As IList(Of SAM01500DTO)
        Dim loDb As New R_Db()
        Return R_Utility.R_ConvertTo(Of SAM01500DTO)(loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True))
    End Function

    ''' <summary>
    ''' poPar holds name, value pairs; Nothing goes in as NULL.
    ''' </summary>
    Private Shared Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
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
End Class
