Imports System.Data.Common
Imports R_BackEnd
Imports R_Common
Imports BPM00300Common

''' <summary>
''' Business object of the terms and conditions of each transaction code of a property. Saving runs
''' RSP_BP_MAINTAIN_TERM_CONDITION, which refuses a code the property does not have.
''' </summary>
Public Class BPM00300CLS
    Inherits R_BusinessObject(Of BPM00300DTO)

    ''' <summary>
    ''' A code without terms yet comes back with empty terms and the flag off.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As BPM00300DTO) As BPM00300DTO
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As BPM00300DTO = Nothing

        Try
            ' The code row of GSM_TRANSACTION_CODE drives the result and BPM_TERM_CONDITION is
            ' left-joined, so an unknown code, or a code of another property, yields Nothing from
            ' FirstOrDefault.
            loRtn = loDb.SqlExecObjectQuery(Of BPM00300DTO)("SELECT A.CPROPERTY_ID, A.CTRANSACTION_CODE, A.CTRANSACTION_NAME, " &
                "ISNULL(B.CTERM_CONDITION, '') AS CTERM_CONDITION, (ISNULL(B.LEDITABLE_ON_TRX, 0) = 1) AS LEDITABLE_ON_TRX " &
                "FROM GSM_TRANSACTION_CODE A LEFT JOIN BPM_TERM_CONDITION B ON B.CPROPERTY_ID = A.CPROPERTY_ID AND B.CTRANSACTION_CODE = A.CTRANSACTION_CODE " &
                "WHERE A.CPROPERTY_ID = {0} AND A.CTRANSACTION_CODE = {1}", loDb.GetConnection(), True, poEntity.CPROPERTY_ID, poEntity.CTRANSACTION_CODE).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Protected Overrides Sub R_Saving(poNewEntity As BPM00300DTO, poCRUDMode As eCRUDMode)
        ' Add and edit send the same five values, in this order: property, code, terms, the
        ' editable flag as 1 or 0, and CUSER_ID last.
        With poNewEntity
            ExecNonQuery("EXEC RSP_BP_MAINTAIN_TERM_CONDITION @p0, @p1, @p2, @p3, @p4", .CPROPERTY_ID, .CTRANSACTION_CODE, .CTERM_CONDITION,
                         If(.LEDITABLE_ON_TRX, 1, 0), .CUSER_ID)
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As BPM00300DTO)
        ' Removes only the terms row. The code stays in GSM_TRANSACTION_CODE, so a later R_Display
        ' returns it with empty terms. Errors surface through ExecNonQuery's own R_Exception.
        ExecNonQuery("DELETE FROM BPM_TERM_CONDITION WHERE CPROPERTY_ID = @p0 AND CTRANSACTION_CODE = @p1", poEntity.CPROPERTY_ID, poEntity.CTRANSACTION_CODE)
    End Sub

    Public Function GetCmbProperty(poParam As BPM00300DTO) As List(Of BPM00300StreamDTO)
        ' The properties that RFT_GET_PROPERTY_LIST returns for the company and user, mapped to
        ' CCODE and CNAME for the combo.
        Return GetList("SELECT CPROPERTY_ID AS CCODE, CPROPERTY_NAME AS CNAME FROM RFT_GET_PROPERTY_LIST({0}, {1}, 0, 1, 0)", poParam.CCOMPANY_ID, poParam.CUSER_ID)
    End Function

    Public Function GetTransactionList(pcPropertyId As String) As List(Of BPM00300StreamDTO)
        ' Fills CTRANSACTION_CODE and CTRANSACTION_NAME in code order; an unknown property gives
        ' an empty list.
        Return GetList("SELECT CTRANSACTION_CODE, CTRANSACTION_NAME FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = {0} ORDER BY CTRANSACTION_CODE", pcPropertyId)
    End Function

    Private Function GetList(pcQuery As String, ParamArray poValues() As Object) As List(Of BPM00300StreamDTO)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As List(Of BPM00300StreamDTO) = Nothing

        Try
            ' poValues fills {0}, {1} and so on in order; a caught error is rethrown below, so
            ' Nothing is never returned.
            loRtn = loDb.SqlExecObjectQuery(Of BPM00300StreamDTO)(pcQuery, loDb.GetConnection(), True, poValues)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Private Shared Sub ExecNonQuery(pcQuery As String, ParamArray poValues() As Object)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loCmd As DbCommand
        Dim loPar As DbParameter

        Try
            loCmd = loDb.GetCommand()
            loCmd.CommandText = pcQuery
            For lnIndex As Integer = 0 To poValues.Length - 1
                loPar = loDb.GetParameter()
                ' Names follow position: the first value becomes @p0, the second @p1 and so on,
                ' matching the @p placeholders of the statement.
                loPar.ParameterName = "@p" & lnIndex
                ' Nothing is sent as an empty string, not NULL: a save with CTERM_CONDITION
                ' Nothing passes '' as @p2.
                loPar.Value = If(poValues(lnIndex), "")
                loCmd.Parameters.Add(loPar)
            Next
            loDb.SqlExecNonQuery(loDb.GetConnection(), loCmd, True)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
