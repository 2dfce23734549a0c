Imports System.Data.Common
Imports R_BackEnd
Imports R_Common

''' <summary>
''' Business object for one approver of an approval code (GSX_ACTAPPV_USER). Adding checks, in
''' RSP_BP_MAINTAIN_ACTAPPV_USER, that the approver is a user of the company and not yet assigned.
''' </summary>
Public Class BPM00110CLS
    Inherits R_BusinessObject(Of BPM00110DTO)

    ''' <summary>
    ''' Reads one approver row by company, approval code and approver. FirstOrDefault makes the
    ''' result Nothing when no row matches.
    ''' </summary>
    Protected Overrides Function R_Display(poEntity As BPM00110DTO) As BPM00110DTO
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As BPM00110DTO = Nothing

        Try
            ' The INNER JOIN with SAM_USER adds CUSER_NAME. It also drops any approver row whose
            ' CAPPROVAL_USER has no SAM_USER entry, which then reads as Nothing. The {0}, {1} and
            ' {2} slots take the three key values in the order listed after the connection.
            loRtn = loDb.SqlExecObjectQuery(Of BPM00110DTO)("SELECT A.CCOMPANY_ID, A.CAPPROVAL_CODE, A.CAPPROVAL_USER, B.CUSER_NAME, A.CCREATE_BY, A.DCREATE_DATE " &
                                                           "FROM GSX_ACTAPPV_USER A INNER JOIN SAM_USER B ON A.CAPPROVAL_USER = B.CUSER_ID " &
                                                           "WHERE A.CCOMPANY_ID = {0} AND A.CAPPROVAL_CODE = {1} AND A.CAPPROVAL_USER = {2}",
                                                           loDb.GetConnection(), True, poEntity.CCOMPANY_ID, poEntity.CAPPROVAL_CODE, poEntity.CAPPROVAL_USER).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Only adding writes; an approver row has no field to edit.
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As BPM00110DTO, poCRUDMode As eCRUDMode)
        If poCRUDMode = eCRUDMode.AddMode Then
            ' The action text "ADD" is passed as @CACTION, and the stored procedure chooses what
            ' to do from it.
            Maintain(poNewEntity, "ADD")
        End If
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As BPM00110DTO)
        ' Deleting reuses Maintain with "DELETE", so both writes go through the same stored
        ' procedure.
        Maintain(poEntity, "DELETE")
    End Sub

    Public Function getUserDetailById(poParam As BPM00110DTO) As BPM00110DTO
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loRtn As BPM00110DTO = Nothing

        Try
            ' Aliasing CUSER_ID as CAPPROVAL_USER lets the row map onto BPM00110DTO. Only the id
            ' and name are filled, and an unknown id gives Nothing.
            loRtn = loDb.SqlExecObjectQuery(Of BPM00110DTO)("SELECT CUSER_ID AS CAPPROVAL_USER, CUSER_NAME FROM SAM_USER WHERE CUSER_ID = {0}",
                                                           loDb.GetConnection(), True, poParam.CAPPROVAL_USER).FirstOrDefault()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loRtn
    End Function

    Private Sub Maintain(poEntity As BPM00110DTO, pcAction As String)
        Dim loEx As New R_Exception
        Dim loDb As New R_Db()
        Dim loCmd As DbCommand
        Dim loPar As DbParameter

        Try
            loCmd = loDb.GetCommand()
            loCmd.CommandText = "EXEC RSP_BP_MAINTAIN_ACTAPPV_USER @CCOMPANY_ID, @CAPPROVAL_CODE, @CAPPROVAL_USER, @CUSER_ID, @CACTION"
            ' The five parameters follow the placeholder order in the EXEC text, and each name
            ' must match its placeholder. @CUSER_ID is filled from CUSER_ID, which is separate
            ' from the approver in @CAPPROVAL_USER.
            For Each loValue In {New With {.Name = "@CCOMPANY_ID", .Value = poEntity.CCOMPANY_ID}, New With {.Name = "@CAPPROVAL_CODE", .Value = poEntity.CAPPROVAL_CODE},
                                 New With {.Name = "@CAPPROVAL_USER", .Value = poEntity.CAPPROVAL_USER}, New With {.Name = "@CUSER_ID", .Value = poEntity.CUSER_ID},
                                 New With {.Name = "@CACTION", .Value = pcAction}}
                loPar = loDb.GetParameter()
                loPar.ParameterName = loValue.Name
                ' A Nothing value is replaced by an empty string; for example, a missing CUSER_ID
                ' is sent as "".
                loPar.Value = If(loValue.Value, "")
                loCmd.Parameters.Add(loPar)
            Next
            loDb.SqlExecNonQuery(loDb.GetConnection(), loCmd, True)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors from building or running the command are raised here, so R_Saving and R_Deleting
        ' see a failure of the procedure.
        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
