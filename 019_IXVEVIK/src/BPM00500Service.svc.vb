' Wraps BPM00500CLS for delete, fetch and save of BPM00500 records behind a service contract. Each
' call builds a new back-end object, so nothing is shared between requests. Any exception is
' collected into an R_Exception inside Try and then passed to
' ConvertAndThrowToServiceExceptionIfErrors after it; only past that call is a result returned.
Imports BPM00500Back
Imports BPM00500Common
Imports R_Common
Public Class BPM00500Service
    Implements IBPM00500Service

    Public Sub Svc_R_Delete(ByVal poEntity As BPM00500Back.BPM00500DTO) Implements IBPM00500Service.Svc_R_Delete
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00500Back.BPM00500CLS
        Try
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(ByVal poEntity As BPM00500Back.BPM00500DTO) As BPM00500Back.BPM00500DTO Implements IBPM00500Service.Svc_R_GetRecord
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00500Back.BPM00500CLS
        Dim loRtn As BPM00500Back.BPM00500DTO = Nothing
        Try
            loRtn = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(ByVal poEntity As BPM00500Back.BPM00500DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00500Back.BPM00500DTO Implements IBPM00500Service.Svc_R_Save
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00500Back.BPM00500CLS
        Dim loRtn As BPM00500Back.BPM00500DTO = Nothing
        Try
            ' The caller's eCRUDMode goes to R_Save unchanged, and the record R_Save returns is
            ' what the client gets back.
            loRtn = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

End Class
