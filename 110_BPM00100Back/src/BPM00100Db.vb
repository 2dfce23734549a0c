Imports System.Data.Common
Imports R_BackEnd

''' <summary>
''' Runs a statement of the BPM00100 classes with its values as parameters @p0, @p1, ...
''' </summary>
Friend Module BPM00100Db
    Friend Sub ExecNonQuery(pcQuery As String, ParamArray poValues() As Object)
        Dim loDb As New R_Db()
        Dim loCmd As DbCommand = loDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        For lnIndex As Integer = 0 To poValues.Length - 1
            loPar = loDb.GetParameter()
            loPar.ParameterName = "@p" & lnIndex
            ' a value the record doesn't hold stays NULL (an edit leaves a field nobody changed as stored)
            loPar.Value = If(poValues(lnIndex), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        loDb.SqlExecNonQuery(loDb.GetConnection(), loCmd, True)
    End Sub
End Module
