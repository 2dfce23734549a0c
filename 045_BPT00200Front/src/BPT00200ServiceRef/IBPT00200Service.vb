Option Strict On
Option Explicit On


Namespace BPT00200ServiceRef
    
    ''' <summary>
    ''' ConfigurationName must equal the contract attribute of the client endpoint in the
    ''' application configuration. If it is renamed on one side only, the endpoint has no matching
    ''' contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPT00200ServiceRef.IBPT00200Service")>  _
    Public Interface IBPT00200Service
        
        ''' <summary>
        ''' This action names the contract R_IServicebaseOf_BPT00200DTO, not IBPT00200Service. WCF
        ''' matches operations by action string, so this action and its reply action must stay
        ''' exactly as the service declares them. The same holds for the Save and Delete operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_GetRecordR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPT00200DTO) As BPT00200DTO
        
        ''' <summary>
        ''' An AsyncPattern operation reuses the synchronous action and reply action, so WCF treats
        ''' this Begin/End pair and Svc_R_GetRecord as one operation. If only one of the two strings
        ''' changes, they split into separate operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' WCF pairs this method with BeginSvc_R_GetRecord by the shared name after the End prefix,
        ''' so it needs no attribute of its own. It must be given the IAsyncResult returned by that
        ''' Begin call.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPT00200DTO
        
        ''' <summary>
        ''' Svc_R_Save sends poEntity together with poCRUDMode, a value of R_Common.eCRUDMode that
        ''' travels with the request. The reply is deserialized into a new BPT00200DTO. poEntity is
        ''' passed ByVal and is not updated, so any values the service sets come back only in the
        ''' returned object. An R_ServiceExceptions fault from the service reaches the caller as a
        ''' FaultException(Of R_ServiceExceptions).
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPT00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPT00200DTO
        
        ''' <summary>
        ''' The Begin form takes the same two inputs in the same order, followed by the callback and
        ''' asyncState. asyncState comes back unchanged as the AsyncState of the returned
        ''' IAsyncResult, so a caller can use it to tell overlapping saves apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPT00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Faults and transport errors of an asynchronous save are raised here, not in
        ''' BeginSvc_R_Save. A save is known to have succeeded only once this returns the saved DTO
        ''' without throwing.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPT00200DTO
        
        ''' <summary>
        ''' Svc_R_Delete returns nothing, but it is not marked IsOneWay, so WCF still waits for an
        ''' empty reply under the ReplyAction and the call blocks until the service answers. A
        ''' failure comes back as an R_ServiceExceptions fault rather than being lost.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_DeleteR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPT00200DTO)
        
        ''' <summary>
        ''' The IAsyncResult returned here is the only handle for finishing the delete. It must be
        ''' passed to EndSvc_R_Delete on the same proxy.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00200DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Even with no result, this call matters: a fault from the service is thrown here, so a
        ''' return without an exception is how the caller learns that the delete completed.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Unlike the three operations above, this one and every operation below use actions under
        ''' IBPT00200Service rather than R_IServicebaseOf_BPT00200DTO. getDefaultTermCondition sends
        ''' one string and gets back a whole BPT00200DTO. The fault action is a single string that
        ''' the &amp; _ only wraps across lines, so an edit must keep the joined text intact.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00200Service/getDefaultTermCondition", ReplyAction:="http://tempuri.org/IBPT00200Service/getDefaultTermConditionResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200Service/getDefaultTermConditionR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getDefaultTermCondition(ByVal poParam As String) As BPT00200DTO
        
        ''' <summary>
        ''' The inputs come first and the callback and asyncState last, which is the order every
        ''' Begin method in this interface uses. The caller must keep the IAsyncResult in order to
        ''' finish the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00200Service/getDefaultTermCondition", ReplyAction:="http://tempuri.org/IBPT00200Service/getDefaultTermConditionResponse")>  _
        Function BegingetDefaultTermCondition(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The reply's BPT00200DTO is returned here, and a service fault surfaces from this call as
        ''' FaultException(Of R_ServiceExceptions).
        ''' </summary>
        Function EndgetDefaultTermCondition(ByVal result As System.IAsyncResult) As BPT00200DTO
        
        ''' <summary>
        ''' doApproveProcess sends the whole DTO and returns nothing, yet it is request-reply: the
        ''' caller blocks until the service replies, and an approval that fails on the server raises
        ''' an R_ServiceExceptions fault instead of passing silently. Because poParam is ByVal,
        ''' changes the service makes to it are not seen by the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00200Service/doApproveProcess", ReplyAction:="http://tempuri.org/IBPT00200Service/doApproveProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200Service/doApproveProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doApproveProcess(ByVal poParam As BPT00200DTO)
        
        ''' <summary>
        ''' The callback passed here runs once the approve reply or a fault arrives.
        ''' EnddoApproveProcess must then be called with the IAsyncResult to find out which of the
        ''' two it was.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00200Service/doApproveProcess", ReplyAction:="http://tempuri.org/IBPT00200Service/doApproveProcessResponse")>  _
        Function BegindoApproveProcess(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This returns nothing on success and throws on a service fault, so the absence of an
        ''' exception is the only sign that the approval went through.
        ''' </summary>
        Sub EnddoApproveProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' doRejectProcess has the same request-reply shape as doApproveProcess: it sends the DTO,
        ''' waits for an empty reply, and reports a server failure as an R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00200Service/doRejectProcess", ReplyAction:="http://tempuri.org/IBPT00200Service/doRejectProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200Service/doRejectProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doRejectProcess(ByVal poParam As BPT00200DTO)
        
        ''' <summary>
        ''' This starts the reject call without blocking. Its outcome is known only after
        ''' EnddoRejectProcess.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00200Service/doRejectProcess", ReplyAction:="http://tempuri.org/IBPT00200Service/doRejectProcessResponse")>  _
        Function BegindoRejectProcess(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Any fault from the reject call is thrown from here.
        ''' </summary>
        Sub EnddoRejectProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' doRedraftProcess has its own action pair, so it is a separate operation on the wire from
        ''' approve and reject, even though all three take the same DTO and return nothing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00200Service/doRedraftProcess", ReplyAction:="http://tempuri.org/IBPT00200Service/doRedraftProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200Service/doRedraftProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doRedraftProcess(ByVal poParam As BPT00200DTO)
        
        ''' <summary>
        ''' The arguments are the DTO, then the callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00200Service/doRedraftProcess", ReplyAction:="http://tempuri.org/IBPT00200Service/doRedraftProcessResponse")>  _
        Function BegindoRedraftProcess(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Calling this completes the redraft and rethrows any fault the service sent.
        ''' </summary>
        Sub EnddoRedraftProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' doSubmitProcess is request-reply like the other do operations: the caller waits for the
        ''' service and receives an R_ServiceExceptions fault on failure.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00200Service/doSubmitProcess", ReplyAction:="http://tempuri.org/IBPT00200Service/doSubmitProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200Service/doSubmitProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doSubmitProcess(ByVal poParam As BPT00200DTO)
        
        ''' <summary>
        ''' The asynchronous submit uses the same action pair and has to be finished through
        ''' EnddoSubmitProcess.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00200Service/doSubmitProcess", ReplyAction:="http://tempuri.org/IBPT00200Service/doSubmitProcessResponse")>  _
        Function BegindoSubmitProcess(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' A submit started with BegindoSubmitProcess is confirmed only when this returns without
        ''' throwing.
        ''' </summary>
        Sub EnddoSubmitProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' getReferenceNo sends a DTO and returns a new BPT00200DTO built from the reply. The
        ''' object passed in is not modified, so the caller must read any returned values from the
        ''' result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00200Service/getReferenceNo", ReplyAction:="http://tempuri.org/IBPT00200Service/getReferenceNoResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200Service/getReferenceNoR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getReferenceNo(ByVal poParam As BPT00200DTO) As BPT00200DTO
        
        ''' <summary>
        ''' The DTO is serialized when this is called. Changes made to it after Begin returns are
        ''' not part of the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00200Service/getReferenceNo", ReplyAction:="http://tempuri.org/IBPT00200Service/getReferenceNoResponse")>  _
        Function BegingetReferenceNo(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the reply's DTO, or throws the service's fault.
        ''' </summary>
        Function EndgetReferenceNo(ByVal result As System.IAsyncResult) As BPT00200DTO
        
        ''' <summary>
        ''' getEnableApproveReject returns a plain Boolean read from the reply. A service failure
        ''' throws instead of returning False, so False here means the service actually answered
        ''' False.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00200Service/getEnableApproveReject", ReplyAction:="http://tempuri.org/IBPT00200Service/getEnableApproveRejectResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200Service/getEnableApproveRejectR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getEnableApproveReject(ByVal poParam As String) As Boolean
        
        ''' <summary>
        ''' The asynchronous form sends the same string. The Boolean is only available from
        ''' EndgetEnableApproveReject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00200Service/getEnableApproveReject", ReplyAction:="http://tempuri.org/IBPT00200Service/getEnableApproveRejectResponse")>  _
        Function BegingetEnableApproveReject(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the reply's Boolean, or throws if the service sent a fault.
        ''' </summary>
        Function EndgetEnableApproveReject(ByVal result As System.IAsyncResult) As Boolean
        
        ''' <summary>
        ''' checkEditFromTenantApps also returns a Boolean, but it takes the whole DTO rather than a
        ''' string, so the full entity is serialized for this check.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00200Service/checkEditFromTenantApps", ReplyAction:="http://tempuri.org/IBPT00200Service/checkEditFromTenantAppsResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200Service/checkEditFromTenantAppsR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function checkEditFromTenantApps(ByVal poParam As BPT00200DTO) As Boolean
        
        ''' <summary>
        ''' The action pair matches checkEditFromTenantApps, and the IAsyncResult must go to
        ''' EndcheckEditFromTenantApps.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00200Service/checkEditFromTenantApps", ReplyAction:="http://tempuri.org/IBPT00200Service/checkEditFromTenantAppsResponse")>  _
        Function BegincheckEditFromTenantApps(ByVal poParam As BPT00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Yields the Boolean answer, and a fault from the check is thrown here rather than
        ''' returned as False.
        ''' </summary>
        Function EndcheckEditFromTenantApps(ByVal result As System.IAsyncResult) As Boolean
        
    End Interface
    
End Namespace
