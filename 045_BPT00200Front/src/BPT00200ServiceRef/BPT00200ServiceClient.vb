Imports System.ServiceModel

Namespace BPT00200ServiceRef
    ''' <summary>
    ''' Client of BPT00200Service/BPT00200Service.svc (IBPT00200Service), made by
    ''' R_ServiceClientWrapper with the binding and address of the service.
    ''' </summary>
    Public Class BPT00200ServiceClient
        Inherits ClientBase(Of IBPT00200Service)
        Implements IBPT00200Service

        ''' <summary>
        ''' The binding and the address are both supplied in code, so no endpoint configuration is
        ''' read. The channel is not opened here; it is created and opened the first time one of the
        ''' calls below uses Channel.
        ''' </summary>
        Public Sub New(ByVal binding As Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Each synchronous operation in this class forwards straight to the channel and blocks the
        ''' calling thread until the service replies. A service fault comes out of the call as an
        ''' exception, never as a return value.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As BPT00200DTO) As BPT00200DTO Implements IBPT00200Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' The CRUD mode is sent unchanged with the entity. The DTO returned is built from the
        ''' service's reply, so it is a different object from poEntity.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As BPT00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPT00200DTO Implements IBPT00200Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        ''' <summary>
        ''' No value comes back, so a delete counts as successful only because no exception was
        ''' thrown.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As BPT00200DTO) Implements IBPT00200Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        ''' <summary>
        ''' This operation takes a plain string rather than a DTO, and returns a DTO read from the
        ''' reply.
        ''' </summary>
        Public Function getDefaultTermCondition(ByVal poParam As String) As BPT00200DTO Implements IBPT00200Service.getDefaultTermCondition
            Return Channel.getDefaultTermCondition(poParam)
        End Function

        ''' <summary>
        ''' doApproveProcess, doRejectProcess, doRedraftProcess and doSubmitProcess all have the
        ''' same shape: the whole DTO is sent, nothing is returned, and a failure shows up only as
        ''' an exception.
        ''' </summary>
        Public Sub doApproveProcess(ByVal poParam As BPT00200DTO) Implements IBPT00200Service.doApproveProcess
            Channel.doApproveProcess(poParam)
        End Sub

        Public Sub doRejectProcess(ByVal poParam As BPT00200DTO) Implements IBPT00200Service.doRejectProcess
            Channel.doRejectProcess(poParam)
        End Sub

        Public Sub doRedraftProcess(ByVal poParam As BPT00200DTO) Implements IBPT00200Service.doRedraftProcess
            Channel.doRedraftProcess(poParam)
        End Sub

        Public Sub doSubmitProcess(ByVal poParam As BPT00200DTO) Implements IBPT00200Service.doSubmitProcess
            Channel.doSubmitProcess(poParam)
        End Sub

        ''' <summary>
        ''' Unlike the four process calls, this one sends a DTO and gets a DTO back from the reply.
        ''' </summary>
        Public Function getReferenceNo(ByVal poParam As BPT00200DTO) As BPT00200DTO Implements IBPT00200Service.getReferenceNo
            Return Channel.getReferenceNo(poParam)
        End Function

        ''' <summary>
        ''' The answer is a Boolean. A fault throws instead of yielding False, so an exception here
        ''' is not a negative answer.
        ''' </summary>
        Public Function getEnableApproveReject(ByVal poParam As String) As Boolean Implements IBPT00200Service.getEnableApproveReject
            Return Channel.getEnableApproveReject(poParam)
        End Function

        ''' <summary>
        ''' This sends the whole DTO, not a key string, and the reply is a single Boolean.
        ''' </summary>
        Public Function checkEditFromTenantApps(ByVal poParam As BPT00200DTO) As Boolean Implements IBPT00200Service.checkEditFromTenantApps
            Return Channel.checkEditFromTenantApps(poParam)
        End Function

        ''' <summary>
        ''' Begin returns at once. The IAsyncResult it gives must be passed to EndSvc_R_GetRecord on
        ''' this same client, which blocks until the reply arrives and rethrows any fault. The
        ''' callback runs when the call finishes, and asyncState comes back as
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' The record, or the fault raised by the service, is available only through this End call.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPT00200DTO Implements IBPT00200Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The mode travels with the entity exactly as in the synchronous Svc_R_Save. The saved DTO
        ''' is obtained only from EndSvc_R_Save.
        ''' </summary>
        Public Function BeginSvc_R_Save(ByVal poEntity As BPT00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPT00200DTO Implements IBPT00200Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        Public Function BeginSvc_R_Delete(ByVal poEntity As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' End must still be called even though nothing is returned, because this is where a failed
        ''' delete is raised.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IBPT00200Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' The string parameter matches the synchronous getDefaultTermCondition, and the DTO comes
        ''' back through the matching End call.
        ''' </summary>
        Public Function BegingetDefaultTermCondition(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BegingetDefaultTermCondition
            Return Channel.BegingetDefaultTermCondition(poParam, callback, asyncState)
        End Function

        Public Function EndgetDefaultTermCondition(ByVal result As System.IAsyncResult) As BPT00200DTO Implements IBPT00200Service.EndgetDefaultTermCondition
            Return Channel.EndgetDefaultTermCondition(result)
        End Function

        Public Function BegindoApproveProcess(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BegindoApproveProcess
            Return Channel.BegindoApproveProcess(poParam, callback, asyncState)
        End Function

        ''' <summary>
        ''' Each End for the four process calls returns nothing, but it rethrows the service fault
        ''' if the process failed.
        ''' </summary>
        Public Sub EnddoApproveProcess(ByVal result As System.IAsyncResult) Implements IBPT00200Service.EnddoApproveProcess
            Channel.EnddoApproveProcess(result)
        End Sub

        Public Function BegindoRejectProcess(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BegindoRejectProcess
            Return Channel.BegindoRejectProcess(poParam, callback, asyncState)
        End Function

        Public Sub EnddoRejectProcess(ByVal result As System.IAsyncResult) Implements IBPT00200Service.EnddoRejectProcess
            Channel.EnddoRejectProcess(result)
        End Sub

        Public Function BegindoRedraftProcess(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BegindoRedraftProcess
            Return Channel.BegindoRedraftProcess(poParam, callback, asyncState)
        End Function

        Public Sub EnddoRedraftProcess(ByVal result As System.IAsyncResult) Implements IBPT00200Service.EnddoRedraftProcess
            Channel.EnddoRedraftProcess(result)
        End Sub

        Public Function BegindoSubmitProcess(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BegindoSubmitProcess
            Return Channel.BegindoSubmitProcess(poParam, callback, asyncState)
        End Function

        Public Sub EnddoSubmitProcess(ByVal result As System.IAsyncResult) Implements IBPT00200Service.EnddoSubmitProcess
            Channel.EnddoSubmitProcess(result)
        End Sub

        ''' <summary>
        ''' The reply DTO, or the fault, comes out of EndgetReferenceNo, which must receive this
        ''' IAsyncResult.
        ''' </summary>
        Public Function BegingetReferenceNo(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BegingetReferenceNo
            Return Channel.BegingetReferenceNo(poParam, callback, asyncState)
        End Function

        Public Function EndgetReferenceNo(ByVal result As System.IAsyncResult) As BPT00200DTO Implements IBPT00200Service.EndgetReferenceNo
            Return Channel.EndgetReferenceNo(result)
        End Function

        Public Function BegingetEnableApproveReject(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BegingetEnableApproveReject
            Return Channel.BegingetEnableApproveReject(poParam, callback, asyncState)
        End Function

        ''' <summary>
        ''' The Boolean is read here. A fault throws from this call rather than returning False.
        ''' </summary>
        Public Function EndgetEnableApproveReject(ByVal result As System.IAsyncResult) As Boolean Implements IBPT00200Service.EndgetEnableApproveReject
            Return Channel.EndgetEnableApproveReject(result)
        End Function

        Public Function BegincheckEditFromTenantApps(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBPT00200Service.BegincheckEditFromTenantApps
            Return Channel.BegincheckEditFromTenantApps(poParam, callback, asyncState)
        End Function

        ''' <summary>
        ''' Both the Boolean answer and any fault from the check come out of this End call.
        ''' </summary>
        Public Function EndcheckEditFromTenantApps(ByVal result As System.IAsyncResult) As Boolean Implements IBPT00200Service.EndcheckEditFromTenantApps
            Return Channel.EndcheckEditFromTenantApps(result)
        End Function
    End Class
End Namespace
