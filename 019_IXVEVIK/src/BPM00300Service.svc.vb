''' <summary>
''' Gives BPM00300 records delete, fetch and save operations over a service contract, each
''' delegating to a fresh BPM00300CLS so no state is held between calls. In every method an
''' exception from the back-end is caught and added to an R_Exception.
''' ConvertAndThrowToServiceExceptionIfErrors then runs after the Try block, so the return statement
''' is reached only past that call. Svc_R_Save also forwards the caller's eCRUDMode unchanged.
''' </summary>
Public Class BPM00300Service
    Implements IBPM00300Service

    Public Sub Svc_R_Delete(ByVal poEntity As BPM00300Back.BPM00300DTO) Implements IBPM00300Service.Svc_R_Delete
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00300Back.BPM00300CLS
        Try
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(ByVal poEntity As BPM00300Back.BPM00300DTO) As BPM00300Back.BPM00300DTO Implements IBPM00300Service.Svc_R_GetRecord
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00300Back.BPM00300CLS
        Dim loRtn As BPM00300Back.BPM00300DTO = Nothing
        Try
            loRtn = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(ByVal poEntity As BPM00300Back.BPM00300DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00300Back.BPM00300DTO Implements IBPM00300Service.Svc_R_Save
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00300Back.BPM00300CLS
        Dim loRtn As BPM00300Back.BPM00300DTO = Nothing
        Try
            loRtn = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
