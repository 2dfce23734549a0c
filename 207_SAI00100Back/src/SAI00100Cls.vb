Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports SAI00100Common

''' <summary>
''' A code and its name for the filter combos (programs, users). Streamed as XML by the
''' data-contract serializer, so the members go by their property names.
''' </summary>
Public Class CmbDTO
    Public Property CCODE As String
    Public Property CDESC As String
End Class

''' <summary>
''' History inquiry of a company (SAM_ACCESS_HISTORY): search by programs, users and actions, and
''' count or delete the history of a time range.
''' </summary>
Public Class SAI00100Cls

    Public Function GetCmbProgram() As List(Of CmbDTO)
        Return R_Utility.R_ConvertTo(Of CmbDTO)(_Query("SELECT CPROGRAM_ID AS CCODE, CPROGRAM_NAME AS CDESC FROM SAM_PROGRAM (NOLOCK) ORDER BY CPROGRAM_ID", {})).ToList()
    End Function

    Public Function GetCmbUser() As List(Of CmbDTO)
        Return R_Utility.R_ConvertTo(Of CmbDTO)(_Query("SELECT CUSER_ID AS CCODE, CUSER_NAME AS CDESC FROM SAM_USER (NOLOCK) ORDER BY CUSER_ID", {})).ToList()
    End Function

    Public Function GetHistory(poParam As SAI00100DTO) As List(Of SAI00100DTO)
        Dim loPar As New List(Of Object) From {"@CCOMPANY_ID", poParam.CCOMPANY_ID}
        Dim lcWhere As String = _In("A.CPROGRAM_ID", poParam.CPROGRAM_ID, loPar) & _In("A.CUSER_ID", poParam.CUSER_ID, loPar) & _In("A.CACTION", poParam.CACTION, loPar)

        Return R_Utility.R_ConvertTo(Of SAI00100DTO)(_Query("SELECT A.CCOMPANY_ID, A.CPROGRAM_ID, B.CPROGRAM_NAME, A.CUSER_ID, C.CUSER_NAME, A.CACTION, A.DCREATE_DATE " &
            "FROM SAM_ACCESS_HISTORY A (NOLOCK) LEFT JOIN SAM_PROGRAM B (NOLOCK) ON B.CPROGRAM_ID = A.CPROGRAM_ID " &
            "LEFT JOIN SAM_USER C (NOLOCK) ON C.CUSER_ID = A.CUSER_ID WHERE A.CCOMPANY_ID = @CCOMPANY_ID " & lcWhere & "ORDER BY A.DCREATE_DATE DESC", loPar.ToArray())).ToList()
    End Function

    Public Function GetCountHistory(pcCompanyId As String, pcTimeRange As String, pcUserId As String, pcProgram As String) As Integer
        Dim loPar As New List(Of Object)
        Return CInt(_Query("SELECT COUNT(*) FROM SAM_ACCESS_HISTORY (NOLOCK) " & _Range(pcCompanyId, pcTimeRange, pcUserId, pcProgram, loPar), loPar.ToArray()).Rows(0)(0))
    End Function

    Public Sub DeleteHistory(pcCompanyId As String, pcTimeRange As String, pcUserId As String, pcProgram As String)
        Dim loPar As New List(Of Object)
        Dim lcWhere As String = _Range(pcCompanyId, pcTimeRange, pcUserId, pcProgram, loPar)
        Dim loDb As New R_Db()

        loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, "DELETE FROM SAM_ACCESS_HISTORY " & lcWhere, loPar.ToArray()), True)
    End Sub

    ''' <summary>
    ''' The rows of the company, users and programs made within the range back from now: "1" one
    ''' week, "2" one month, "3" two months, anything else ("4") all time.
    ''' </summary>
    Private Shared Function _Range(pcCompanyId As String, pcTimeRange As String, pcUserId As String, pcProgram As String, poPar As List(Of Object)) As String
        Dim lcWhere As String = "WHERE CCOMPANY_ID = @CCOMPANY_ID " & _In("CUSER_ID", pcUserId, poPar) & _In("CPROGRAM_ID", pcProgram, poPar)
        Dim ldFrom As Date? = Nothing

        poPar.InsertRange(0, {"@CCOMPANY_ID", pcCompanyId})
        Select Case pcTimeRange
            Case "1" : ldFrom = Date.Now.AddDays(-7)
            Case "2" : ldFrom = Date.Now.AddMonths(-1)
            Case "3" : ldFrom = Date.Now.AddMonths(-2)
        End Select
        If ldFrom.HasValue Then
            lcWhere &= "AND DCREATE_DATE >= @DFROM "
            poPar.AddRange({"@DFROM", ldFrom.Value})
        End If
        Return lcWhere
    End Function

    ''' <summary>
    ''' "AND column IN (@p1, @p2 ...) " for a comma-separated list; nothing for an empty one.
    ''' </summary>
    Private Shared Function _In(pcColumn As String, pcList As String, poPar As List(Of Object)) As String
        Dim laValues() As String = If(pcList, "").Split(","c).Select(Function(x) x.Trim()).Where(Function(x) x <> "").ToArray()
        Dim loNames As New List(Of String)

        If laValues.Length = 0 Then Return ""
        For Each lcValue In laValues
            loNames.Add("@P" & (poPar.Count \ 2).ToString())
            poPar.AddRange({loNames.Last(), lcValue})
        Next
        Return "AND " & pcColumn & " IN (" & String.Join(", ", loNames) & ") "
    End Function

    Private Shared Function _Query(pcQuery As String, poPar() As Object) As DataTable
        Dim loDb As New R_Db()
        Return loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)
    End Function

    ''' <summary>
    ''' poPar holds name, value pairs.
    ''' </summary>
    Private Shared Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
        Dim loCmd As DbCommand = poDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            loPar.Value = poPar(i + 1)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
