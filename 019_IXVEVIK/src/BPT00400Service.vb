' Exposes BPT00400 record operations (get, save, delete), workflow actions (approve, reject,
' redraft, submit) and lookups as service methods. Each one delegates to the matching method on a
' newly created BPT00400BACK.BPT00400CLS. All methods share one shape: build an R_Exception
' collector, call the back end inside Try, add whatever is caught to the collector, then call
' ConvertAndThrowToServiceExceptionIfErrors before returning. No back-end object outlives a single
' call, so requests share no state through this class.
Imports BPT00400MODEL = BPT00400Common

''' <summary>
''' The Svc_R_ trio satisfies R_IServicebase for BPT00400DTO. The other members come from
''' IBPT00400Service.
''' </summary>
Public Class BPT00400Service
    Implements IBPT00400Service


    ''' <summary>
    ''' With no return value, the caller can detect a failed delete only through the error check
    ''' that follows the Try block.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As BPT00400BACK.BPT00400DTO) Implements R_BackEnd.R_IServicebase(Of BPT00400BACK.BPT00400DTO).Svc_R_Delete
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Try
            loBPT00400.R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' This must run after the Try block. The catch merely records the exception, so dropping
        ' this call would let a failed operation look successful.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_GetRecord(poEntity As BPT00400BACK.BPT00400DTO) As BPT00400BACK.BPT00400DTO Implements R_BackEnd.R_IServicebase(Of BPT00400BACK.BPT00400DTO).Svc_R_GetRecord
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        ' This starts as Nothing, so a throw from the back end before assignment leaves a defined
        ' value at the Return.
        Dim loRtn As BPT00400BACK.BPT00400DTO = Nothing
        Try
            loRtn = loBPT00400.R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' The CRUD mode travels to the back end untouched together with the entity. The caller gets
    ''' R_Save's result, not poEntity.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As BPT00400BACK.BPT00400DTO, poCRUDMode As R_Common.eCRUDMode) As BPT00400BACK.BPT00400DTO Implements R_BackEnd.R_IServicebase(Of BPT00400BACK.BPT00400DTO).Svc_R_Save
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Dim loRtn As BPT00400BACK.BPT00400DTO = Nothing
        Try
            loRtn = loBPT00400.R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' The approve, reject, redraft and submit actions are Subs. Each passes the full DTO to the
    ''' back end and hands no data back.
    ''' </summary>
    Public Sub doApproveProcess(poParam As BPT00400BACK.BPT00400DTO) Implements IBPT00400Service.doApproveProcess
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Try
            loBPT00400.doApproveProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Sub doRejectProcess(poParam As BPT00400BACK.BPT00400DTO) Implements IBPT00400Service.doRejectProcess
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Try
            loBPT00400.doRejectProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The input is a bare String, passed on without any Nothing or empty check in this layer.
    ''' </summary>
    Public Function getDefaultTermCondition(poParam As String) As BPT00400BACK.BPT00400DTO Implements IBPT00400Service.getDefaultTermCondition
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Dim loRtn As BPT00400BACK.BPT00400DTO = Nothing
        Try
            loRtn = loBPT00400.getDefaultTermCondition(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' This layer returns the back end's DTO exactly as given and adds nothing to it.
    ''' </summary>
    Public Function getReferenceNo(poParam As BPT00400BACK.BPT00400DTO) As BPT00400BACK.BPT00400DTO Implements IBPT00400Service.getReferenceNo
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Dim loRtn As BPT00400BACK.BPT00400DTO = Nothing
        Try
            loRtn = loBPT00400.getReferenceNo(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function getEnableApproveReject(poParam As String) As Boolean Implements IBPT00400Service.getEnableApproveReject
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        ' This starts as False by default. If the back end fails before assigning, that False is
        ' still held when the error check runs.
        Dim llRtn As Boolean
        Try
            llRtn = loBPT00400.getEnableApproveReject(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function

    Public Sub doRedraftProcess(poParam As BPT00400BACK.BPT00400DTO) Implements IBPT00400Service.doRedraftProcess
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Try
            loBPT00400.doRedraftProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Sub doSubmitProcess(poParam As BPT00400BACK.BPT00400DTO) Implements IBPT00400Service.doSubmitProcess
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Try
            loBPT00400.doSubmitProcess(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' This is the same Boolean flow as getEnableApproveReject, except that a whole DTO is passed
    ''' instead of a String.
    ''' </summary>
    Public Function checkEditFromTenantApps(poParam As BPT00400BACK.BPT00400DTO) As Boolean Implements IBPT00400Service.checkEditFromTenantApps
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00400 As New BPT00400BACK.BPT00400CLS
        Dim llRtn As Boolean
        Try
            llRtn = loBPT00400.checkEditFromTenantApps(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function

End Class
