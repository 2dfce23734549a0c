Imports System.Data.Common
Imports R_BackEnd
Imports R_Common

''' <summary>
''' The access history of one company (SAM_ACCESS_HISTORY), newest first, with program and user names.
''' </summary>
Public Class SAM01700Cls

    Public Function GetHistory(pcCompanyId As String) As List(Of SAM01700DTO)
        Dim loDb As New R_Db()
        Dim loCmd As DbCommand = loDb.GetCommand()
        ' One parameter object is enough, since the statement uses only @CCOMPANY_ID.
        Dim loPar As DbParameter = loDb.GetParameter()

        ' Both joins are LEFT, so a history row whose program or user has no match still shows,
        ' with a NULL name; DESC on DCREATE_DATE puts the newest first.
        loCmd.CommandText = "SELECT A.CCOMPANY_ID, A.CPROGRAM_ID, B.CPROGRAM_NAME, A.CUSER_ID, C.CUSER_NAME, A.CACTION, A.DCREATE_DATE " &
                            "FROM SAM_ACCESS_HISTORY A (NOLOCK) LEFT JOIN SAM_PROGRAM B (NOLOCK) ON B.CPROGRAM_ID = A.CPROGRAM_ID " &
                            "LEFT JOIN SAM_USER C (NOLOCK) ON C.CUSER_ID = A.CUSER_ID WHERE A.CCOMPANY_ID = @CCOMPANY_ID ORDER BY A.DCREATE_DATE DESC"
        loPar.ParameterName = "@CCOMPANY_ID"
        loPar.Value = pcCompanyId
        loCmd.Parameters.Add(loPar)
        Return R_Utility.R_ConvertTo(Of SAM01700DTO)(loDb.SqlExecQuery(loDb.GetConnection(), loCmd, True)).ToList()
    End Function
End Class
