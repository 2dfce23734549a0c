Imports System.Data.Common
Imports R_Common
Imports R_BackEnd
Imports GSB01010Common

''' <summary>
''' GSB01010: a property (destination) receives data kept centrally in a source property
''' (GSB_CENTRALIZED_DATA, data codes of GSB_CODE_INFO class _GSB_DATA_CODE). Synchronising copies the
''' source's rows into the destination: data code 0003 is the chart of accounts (GSB_COA) with its
''' property assignment (GSB_COA_PROPERTY).
''' </summary>
Public Class GSB01010Cls

    ''' <summary>
    ''' The source property of the destination, or "" when it receives no central data (the screen
    ''' does not open then).
    ''' </summary>
    Public Function ValidateProperty(pcCompId As String) As String
        Dim loTable = _Query("SELECT CSOURCE_COMPANY_ID FROM GSB_CENTRALIZED_DATA WHERE CCOMPANY_ID = @CCOMPANY_ID ORDER BY CDATA_CODE", "@CCOMPANY_ID", pcCompId)
        Return If(loTable.Rows.Count = 0, "", loTable.Rows(0)(0).ToString())
    End Function

    Public Function GetCmbDataCode(pcCompId As String) As List(Of GSB01010StreamingDTO)
        Return R_Utility.R_ConvertTo(Of GSB01010StreamingDTO)(_Query("SELECT A.CDATA_CODE, IFNULL(B.CNAME, A.CDATA_CODE) AS CDATA_DESC FROM GSB_CENTRALIZED_DATA A " &
            "LEFT JOIN GSB_CODE_INFO B ON B.CCLASS_ID = '_GSB_DATA_CODE' AND B.CLANG_ID = 'EN' AND B.CCODE = A.CDATA_CODE " &
            "WHERE A.CCOMPANY_ID = @CCOMPANY_ID ORDER BY A.CDATA_CODE", "@CCOMPANY_ID", pcCompId)).ToList()
    End Function

    Public Sub SynchronizeProcess(poParam As GSB01010DTO)
        Dim loSource = _Query("SELECT CSOURCE_COMPANY_ID FROM GSB_CENTRALIZED_DATA WHERE CCOMPANY_ID = @CCOMPANY_ID AND CDATA_CODE = @CDATA_CODE",
                              "@CCOMPANY_ID", poParam.CCOMPANY_ID, "@CDATA_CODE", poParam.CDATA_CODE)
        If loSource.Rows.Count = 0 OrElse poParam.CDATA_CODE <> "0003" Then
            Throw New Exception("Data code " & poParam.CDATA_CODE & " cannot be synchronised to " & poParam.CCOMPANY_ID & ".")
        End If
        Dim lcSource As String = loSource.Rows(0)(0).ToString()
        ' The screen sends no user: the stamps take the caller's.
        poParam.CUSER_ID = If(poParam.CUSER_ID, R_BackGlobalVar.USER_ID)
        _Execute("DELETE FROM GSB_COA_PROPERTY WHERE CCOMPANY_ID = @CDEST", "@CDEST", poParam.CCOMPANY_ID)
        _Execute("DELETE FROM GSB_COA WHERE CCOMPANY_ID = @CDEST", "@CDEST", poParam.CCOMPANY_ID)
        _Execute("INSERT INTO GSB_COA (CCOMPANY_ID, CGLACCOUNT_NO, CGLACCOUNT_TP, CGLACCOUNT_NAME, CBSIS, CDBCR, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                 "SELECT @CDEST, CGLACCOUNT_NO, CGLACCOUNT_TP, CGLACCOUNT_NAME, CBSIS, CDBCR, @CUSER_ID, GETDATE(), @CUSER_ID, GETDATE() FROM GSB_COA WHERE CCOMPANY_ID = @CSOURCE",
                 "@CDEST", poParam.CCOMPANY_ID, "@CUSER_ID", poParam.CUSER_ID, "@CSOURCE", lcSource)
        _Execute("INSERT INTO GSB_COA_PROPERTY (CCOMPANY_ID, CGLACCOUNT_NO, CPROPERTY_ID, CCREATE_BY, DCREATE_DATE) " &
                 "SELECT @CDEST, CGLACCOUNT_NO, CPROPERTY_ID, @CUSER_ID, GETDATE() FROM GSB_COA_PROPERTY WHERE CCOMPANY_ID = @CSOURCE",
                 "@CDEST", poParam.CCOMPANY_ID, "@CUSER_ID", poParam.CUSER_ID, "@CSOURCE", lcSource)
    End Sub

    Private Shared Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    Private Shared Sub _Execute(pcQuery As String, ParamArray poPar() As Object)
        Dim loDb As New R_Db()
        loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Sub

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
