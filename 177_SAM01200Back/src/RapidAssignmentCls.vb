Imports R_Common
Imports SAM01200Common

''' <summary>
''' RapidAssignment's batch: a row now selected and not assigned before assigns the user to the
''' batch's company (with a new password when a welcome e-mail was queued); a row assigned before and
''' now not selected removes the assignment.
''' </summary>
Public Class RapidAssignmentCls
    Implements R_IBatchProcess

    Public Sub R_BatchProcess(poBatchProcessPar As R_BatchProcessPar) Implements R_IBatchProcess.R_BatchProcess
        Dim loEx As New R_Exception
        Dim loKey As R_UploadAndProcessKey = poBatchProcessPar.Key
        Dim lnRow As Integer = 0

        Try
            For Each loRow As BatchAssignmentDTO In CType(R_Utility.Deserialize(poBatchProcessPar.BigObject), List(Of BatchAssignmentDTO))
                lnRow += 1
                _Status(loKey, lnRow - 1, "Assign " & loRow.CUSER_ID, 0)
                Try
                    If loRow.LSELECTED AndAlso Not loRow.LEXIST Then
                        _Execute("INSERT INTO SAM_USER_COMPANY (CCOMPANY_ID, CUSER_ID) VALUES (@CCOMPANY_ID, @CUSER_ID)",
                                 "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loRow.CUSER_ID)
                        If Not String.IsNullOrEmpty(loRow.CEMAIL_ID) Then _NewPassword(loRow.CUSER_ID, loRow.CEMAIL_ID)
                    ElseIf loRow.LEXIST AndAlso Not loRow.LSELECTED Then
                        _Execute("DELETE FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = @CCOMPANY_ID AND CUSER_ID = @CUSER_ID",
                                 "@CCOMPANY_ID", loKey.COMPANY_ID, "@CUSER_ID", loRow.CUSER_ID)
                    End If
                Catch ex As Exception
                    _RowError(loKey, lnRow, ex.Message)
                End Try
            Next
            _Status(loKey, lnRow, "Save Complete", 1)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
