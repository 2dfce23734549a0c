Imports System.Data.Common
Imports R_Common
Imports R_BackEnd
Imports GSM01100Common

''' <summary>
''' GSM01100: the transaction codes of a property (GSM_TRANSACTION_CODE), edited and saved; codes are
''' neither added nor deleted here.
''' </summary>
Public Class GSM01100CLS
    Inherits R_BusinessObject(Of GSM01100DTO)

    ''' <summary>
    ''' Looks up one row by its full key, property plus transaction code. FirstOrDefault returns
    ''' Nothing when no row matches, so callers must test for Nothing rather than catch an
    ''' exception.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As GSM01100DTO) As GSM01100DTO
        Return _Query(Of GSM01100DTO)("SELECT CPROPERTY_ID, CTRANSACTION_CODE, CTRANSACTION_NAME, CMODULE_ID, CTABLE_NAME, CPROGRAM_ID, CREPORT_ID, " &
                                      "CAFTER_APPROVAL_STATUS FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = @CPROPERTY_ID AND CTRANSACTION_CODE = @CTRANSACTION_CODE",
                                      "@CPROPERTY_ID", poEntity.CPROPERTY_ID, "@CTRANSACTION_CODE", poEntity.CTRANSACTION_CODE).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Every CRUD mode runs the same UPDATE, so a save only changes a row that already exists; a
    ''' key with no row updates nothing. CUPDATE_BY comes from CUSER_ID, and DUPDATE_DATE comes from
    ''' the database server's clock.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As GSM01100DTO, poCRUDMode As eCRUDMode)
        Dim loDb As New R_Db()
        With poNewEntity
            loDb.SqlExecNonQuery(loDb.GetConnection(), _Command(loDb, "UPDATE GSM_TRANSACTION_CODE SET CTRANSACTION_NAME = @CTRANSACTION_NAME, " &
                "CMODULE_ID = @CMODULE_ID, CTABLE_NAME = @CTABLE_NAME, CPROGRAM_ID = @CPROGRAM_ID, CREPORT_ID = @CREPORT_ID, " &
                "CAFTER_APPROVAL_STATUS = @CAFTER_APPROVAL_STATUS, CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = GETDATE() " &
                "WHERE CPROPERTY_ID = @CPROPERTY_ID AND CTRANSACTION_CODE = @CTRANSACTION_CODE",
                {"@CTRANSACTION_NAME", .CTRANSACTION_NAME, "@CMODULE_ID", .CMODULE_ID, "@CTABLE_NAME", .CTABLE_NAME, "@CPROGRAM_ID", .CPROGRAM_ID,
                 "@CREPORT_ID", .CREPORT_ID, "@CAFTER_APPROVAL_STATUS", .CAFTER_APPROVAL_STATUS, "@CUSER_ID", .CUSER_ID,
                 "@CPROPERTY_ID", .CPROPERTY_ID, "@CTRANSACTION_CODE", .CTRANSACTION_CODE}), True)
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As GSM01100DTO)
    End Sub

    ''' <summary>
    ''' Modules of the programs (SAM_PROGRAM).
    ''' </summary>
    Public Function GetCmbModule(poParam As GSM01100DTO) As List(Of GSM01100StreamDTO)
        ' DISTINCT collapses the many programs of one module into a single combo entry. Rows with
        ' a NULL module are dropped, and the result does not depend on poParam.
        Return _Query(Of GSM01100StreamDTO)("SELECT DISTINCT CMODULE_ID AS CCODE, CMODULE_NAME AS CNAME FROM SAM_PROGRAM WHERE CMODULE_ID IS NOT NULL ORDER BY CMODULE_ID")
    End Function

    Public Function GetTransactionList(poParam As GSM01100DTO) As List(Of GSM01100StreamDTO)
        ' Only the CTRANSACTION_* columns are selected, so CCODE and CNAME stay empty in these
        ' rows. The list is limited to one property and ordered by code.
        Return _Query(Of GSM01100StreamDTO)("SELECT CTRANSACTION_CODE, CTRANSACTION_NAME FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = @CPROPERTY_ID ORDER BY CTRANSACTION_CODE",
                                            "@CPROPERTY_ID", poParam.CPROPERTY_ID)
    End Function

    ''' <summary>
    ''' Properties of the company that the user is assigned to.
    ''' </summary>
    Public Function GetCmbProperty(poParam As GSM01100DTO) As List(Of GSM01100StreamDTO)
        ' The CCODE and CNAME aliases let this function's rows fill the same DTO shape as the
        ' module combo.
        Return _Query(Of GSM01100StreamDTO)("SELECT CPROPERTY_ID AS CCODE, CPROPERTY_NAME AS CNAME FROM RFT_GET_USER_PROPERTY_LIST(@CCOMPANY_ID, @CUSER_ID)",
                                            "@CCOMPANY_ID", poParam.CCOMPANY_ID, "@CUSER_ID", poParam.CUSER_ID)
    End Function

    ''' <summary>
    ''' The New constraint lets R_ConvertTo create one T per result row. ToList turns the converted
    ''' rows into a list before the method returns.
    ''' </summary>
    Private Shared Function _Query(Of T As New)(pcQuery As String, ParamArray poPar() As Object) As List(Of T)
        Dim loDb As New R_Db()
        Return R_Utility.R_ConvertTo(Of T)(loDb.SqlExecQuery(loDb.GetConnection(), _Command(loDb, pcQuery, poPar), True)).ToList()
    End Function

    ''' <summary>
    ''' poPar holds name, value pairs; Nothing goes in as NULL.
    ''' </summary>
    Private Shared Function _Command(poDb As R_Db, pcQuery As String, poPar() As Object) As DbCommand
        Dim loCmd As DbCommand = poDb.GetCommand()
        Dim loPar As DbParameter

        loCmd.CommandText = pcQuery
        ' The loop walks the pairs two at a time, and the upper bound of Length - 2 drops an
        ' unpaired trailing name. Example: 4 items give i = 0 and 2; 5 items also give i = 0 and
        ' 2, so the fifth is ignored; an empty array runs no pass.
        For i As Integer = 0 To poPar.Length - 2 Step 2
            loPar = poDb.GetParameter()
            loPar.ParameterName = CStr(poPar(i))
            ' ADO.NET providers do not send a parameter whose Value is Nothing as SQL NULL, so
            ' DBNull.Value is substituted in its place.
            loPar.Value = If(poPar(i + 1), DBNull.Value)
            loCmd.Parameters.Add(loPar)
        Next
        Return loCmd
    End Function
End Class
