' Exposes BPM00110 records over a service contract: delete, fetch, save with a CRUD mode, and a
' user-detail lookup, each handed to a new BPM00110CLS instance, so nothing is kept between calls.
' Every method follows the same order. It creates an R_Exception collector, calls the back-end
' inside Try, adds any exception to the collector, calls
' ConvertAndThrowToServiceExceptionIfErrors, and only then returns the result.
Imports BPM00500Back
Imports BPM00500Common
Imports R_Common
Public Class BPM00110Service
    Implements IBPM00110Service

    Public Sub Svc_R_Delete(ByVal poEntity As BPM00500Back.BPM00110DTO) Implements IBPM00110Service.Svc_R_Delete
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00500Back.BPM00110CLS
        Try
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors caught above are only collected; this call is where they leave the method.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(ByVal poEntity As BPM00500Back.BPM00110DTO) As BPM00500Back.BPM00110DTO Implements IBPM00110Service.Svc_R_GetRecord
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00500Back.BPM00110CLS
        Dim loRtn As BPM00500Back.BPM00110DTO = Nothing
        Try
            loRtn = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(ByVal poEntity As BPM00500Back.BPM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00500Back.BPM00110DTO Implements IBPM00110Service.Svc_R_Save
        Dim loEx As New R_Common.R_Exception
        Dim loCls As New BPM00500Back.BPM00110CLS
        Dim loRtn As BPM00500Back.BPM00110DTO = Nothing
        Try
            loRtn = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function getUserDetailById(ByVal poParam As BPM00500Back.BPM00110DTO) As BPM00500Back.BPM00110DTO Implements IBPM00110Service.getUserDetailById
        Dim loEx As New R_Exception
        ' BPM00110CLS and BPM00110DTO resolve here through Imports BPM00500Back, the namespace the
        ' other methods spell out in full.
        Dim loCls As New BPM00110CLS
        Dim loResult As BPM00110DTO = Nothing

        Try
            loResult = loCls.getUserDetailById(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

End Class
