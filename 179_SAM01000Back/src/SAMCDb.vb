Imports System.Data.Common
Imports R_BackEnd

''' <summary>
''' Parameterized statements of this part's back classes; poPar holds name, value pairs and
''' Nothing goes in as NULL.
''' </summary>
Friend Module SAMCDb
    ''' <summary>
    ''' A new R_Db is made for each call; the command comes from _Command.
    ''' </summary>
    Friend Function _Query(pcQuery As String, ParamArray poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    ''' <summary>
    ''' Returns what SqlExecNonQuery returns; the callers shown here ignore it.
    ''' </summary>
    Friend Function _Execute(pcQuery As String, ParamArray poPar() As Object) As Integer
        Dim loDb As New R_Db()
        Return loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    Private Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
        Dim loCmd As DbCommand = poDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        ' Length - 2 stops at the last complete pair, so a trailing name is ignored and an empty
        ' array adds no parameters.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Module
