' Acts as the service entry point for BPT00200 records: each method creates a new BPT00200Cls,
' forwards its argument unchanged and returns whatever the backend gives back. It covers reading,
' saving and deleting a BPT00200DTO, the approve, reject, redraft and submit steps, and lookups
' for default terms, a reference number and two yes/no checks. Each backend call runs inside a Try
' whose exception is held in an R_Exception and rethrown as a service error afterwards. No state
' is kept between calls.
Imports BPT00200Back
Imports BPT00200Common
Imports R_Common
Imports R_BackEnd

Public Class BPT00200Service : Implements IBPT00200Service

    Public Sub Svc_R_Delete(poEntity As BPT00200DTO) Implements IBPT00200Service.Svc_R_Delete
        ' Delete returns nothing, so the caller learns of a failure only through the exception
        ' rethrown after the Try.
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls

        Try
            loCls.R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(poEntity As BPT00200DTO) As BPT00200DTO Implements IBPT00200Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        ' loResult starts as Nothing, and if the backend throws, the rethrow below ends the call
        ' before this value can be returned.
        Dim loResult As BPT00200DTO = Nothing

        Try
            loResult = loCls.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' poCRUDMode is passed straight through, so how the entity is saved is chosen by the backend
    ''' from this mode, not here.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As BPT00200DTO, poCRUDMode As R_Common.eCRUDMode) As BPT00200DTO Implements IBPT00200Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim loResult As BPT00200DTO = Nothing

        Try
            loResult = loCls.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' Approve, reject, redraft and submit share one shape: a Sub with no result, where success
    ''' means only that no exception was rethrown.
    ''' </summary>
    Public Sub doApproveProcess(poParam As BPT00200DTO) Implements IBPT00200Service.doApproveProcess
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Try
            loCls.doApproveProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Sub doRejectProcess(poParam As BPT00200DTO) Implements IBPT00200Service.doRejectProcess
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Try
            loCls.doRejectProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The argument is a plain string rather than a DTO and reaches the backend exactly as
    ''' received.
    ''' </summary>
    Public Function getDefaultTermCondition(poParam As String) As BPT00200DTO Implements IBPT00200Service.getDefaultTermCondition
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim loRtn As BPT00200DTO = Nothing
        Try
            loRtn = loCls.getDefaultTermCondition(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' The caller's DTO is handed to the backend, and the DTO the backend returns is passed back as
    ''' is.
    ''' </summary>
    Public Function getReferenceNo(poParam As BPT00200DTO) As BPT00200DTO Implements IBPT00200Service.getReferenceNo
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim loRtn As BPT00200DTO = Nothing
        Try
            loRtn = loCls.getReferenceNo(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' lcRtn defaults to False, but when an error was collected the rethrow ends the call first, so
    ''' any value returned came from the backend.
    ''' </summary>
    Public Function getEnableApproveReject(poParam As String) As Boolean Implements IBPT00200Service.getEnableApproveReject
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim lcRtn As Boolean
        Try
            lcRtn = loCls.getEnableApproveReject(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return lcRtn
    End Function

    Public Sub doRedraftProcess(poParam As BPT00200DTO) Implements IBPT00200Service.doRedraftProcess
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Try
            loCls.doRedraftProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Sub doSubmitProcess(poParam As BPT00200DTO) Implements IBPT00200Service.doSubmitProcess
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Try
            loCls.doSubmitProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Same Boolean pattern as the approve and reject check, but this method takes a whole DTO
    ''' instead of a string.
    ''' </summary>
    Public Function checkEditFromTenantApps(poParam As BPT00200DTO) As Boolean Implements IBPT00200Service.checkEditFromTenantApps
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim lcRtn As Boolean
        Try
            lcRtn = loCls.checkEditFromTenantApps(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return lcRtn
    End Function
End Class
