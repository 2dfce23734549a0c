' Exposes the transaction operations of BPT00100 as a WCF service: record get, save and delete,
' the submit, approve, reject and redraft steps, reference number and default terms lookups, and
' two checks. Each method creates a new BPT00100CLS and passes its arguments through unchanged. It
' catches any exception into an R_Exception and raises it as a service error after the Try, and
' only then returns the result.
Imports BPT00100Back
Imports R_Common
Imports R_BackEnd

Public Class BPT00100Service
    Implements IBPT00100Service

    ''' <summary>
    ''' Runs the approve step for the given transaction; the back-end call and its rules are in
    ''' BPT00100CLS, and this method only relays errors.
    ''' </summary>
    Public Sub doApproveProcess(poParam As BPT00100DTO) Implements IBPT00100Service.doApproveProcess
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100CLS
        Try
            loCls.doApproveProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Sub doRejectProcess(poParam As BPT00100DTO) Implements IBPT00100Service.doRejectProcess
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100CLS
        Try
            loCls.doRejectProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Takes a single string key and returns the default terms DTO; the result is Nothing if the
    ''' back end fails, but the raise below stops it from reaching the client in that case.
    ''' </summary>
    Public Function getDefaultTermCondition(poParam As String) As BPT00100DTO Implements IBPT00100Service.getDefaultTermCondition
        Dim loEx As New R_Exception
        Dim loRtn As BPT00100DTO = Nothing
        Dim loCls As New BPT00100CLS
        Try
            loRtn = loCls.getDefaultTermCondition(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

    ''' <summary>
    ''' Maps the framework delete onto the back-end R_Delete; nothing is returned, so a failure is
    ''' reported only through the raised exception.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As BPT00100DTO) Implements IBPT00100Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100CLS
        Try
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fetches one record using the key values carried in the passed entity.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As BPT00100DTO) As BPT00100DTO Implements IBPT00100Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As BPT00100DTO = Nothing
        Dim loCls As New BPT00100CLS
        Try
            loRtn = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

    ''' <summary>
    ''' The CRUD mode is passed through so the back end can tell an add from an edit; the saved
    ''' entity is returned.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As BPT00100DTO, poCRUDMode As eCRUDMode) As BPT00100DTO Implements IBPT00100Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As BPT00100DTO = Nothing
        Dim loCls As New BPT00100CLS
        Try
            loRtn = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

    Public Function getReferenceNo(poParam As BPT00100DTO) As BPT00100DTO Implements IBPT00100Service.getReferenceNo
        Dim loEx As New R_Exception
        Dim loRtn As BPT00100DTO = Nothing
        Dim loCls As New BPT00100CLS
        Try
            loRtn = loCls.getReferenceNo(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

    ''' <summary>
    ''' Reports whether approve and reject may be used for the given key; False is also the default
    ''' value before the call.
    ''' </summary>
    Public Function getEnableApproveReject(poParam As String) As Boolean Implements IBPT00100Service.getEnableApproveReject
        Dim loEx As New R_Exception
        Dim llRtn As Boolean
        Dim loCls As New BPT00100CLS
        Try
            llRtn = loCls.getEnableApproveReject(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return llRtn
    End Function

    ''' <summary>
    ''' Like submit, approve and reject, this takes the whole DTO and returns nothing.
    ''' </summary>
    Public Sub doRedraftProcess(poParam As BPT00100DTO) Implements IBPT00100Service.doRedraftProcess
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100CLS
        Try
            loCls.doRedraftProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Sub doSubmitProcess(poParam As BPT00100DTO) Implements IBPT00100Service.doSubmitProcess
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100CLS
        Try
            loCls.doSubmitProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Returns the back end's answer as a Boolean; on error it is raised below rather than returned
    ''' as False.
    ''' </summary>
    Public Function checkEditFromTenantApps(poParam As BPT00100DTO) As Boolean Implements IBPT00100Service.checkEditFromTenantApps
        Dim loEx As New R_Exception
        Dim llRtn As Boolean
        Dim loCls As New BPT00100CLS
        Try
            llRtn = loCls.checkEditFromTenantApps(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        ' Reached only when no error was collected, because the raise above throws first.
        Return llRtn
    End Function
End Class
