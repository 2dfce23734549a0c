Option Strict On
Option Explicit On


Namespace BPT00300ServiceRef
    
    ''' <summary>
    ''' Generated service contract. Regenerating the service reference rewrites this file, so edits
    ''' made here are lost. ConfigurationName must match the contract named on the client endpoint
    ''' in the configuration file, or the channel cannot be built.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPT00300ServiceRef.IBPT00300Service")>  _
    Public Interface IBPT00300Service
        
        ''' <summary>
        ''' The record operations use actions under R_IServicebaseOf_BPT00300DTO rather than
        ''' IBPT00300Service. These action strings must match the server's exactly, or the call is
        ''' not dispatched. Server failures reach the caller as FaultException(Of
        ''' R_Common.R_ServiceExceptions).
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPT00300DTO) As BPT00300DTO
        
        ''' <summary>
        ''' This has the same Action as the synchronous version, so WCF treats the pair as one
        ''' operation. The fault contract declared there applies here too, and any fault is raised
        ''' when the End method is called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPT00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End methods need no attributes because WCF pairs them with their Begin method by name.
        ''' Call End once for each Begin to collect the result or the fault.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPT00300DTO
        
        ''' <summary>
        ''' Save sends both the entity and an R_Common.eCRUDMode value in one request message. The
        ''' arguments are serialized, so the caller's poEntity object is not changed by the call.
        ''' Any values the server fills in come back only through the returned BPT00300DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPT00300DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPT00300DTO
        
        ''' <summary>
        ''' The Begin form takes the same two data arguments in the same order, then the callback
        ''' and state that every Begin method here adds. The callback runs when the reply or fault
        ''' arrives, and asyncState is handed back through IAsyncResult.AsyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPT00300DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Pass the IAsyncResult from BeginSvc_R_Save. If the reply has not arrived yet, this call
        ''' blocks until it does, then returns the saved entity or throws the server fault.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPT00300DTO
        
        ''' <summary>
        ''' Delete returns nothing, yet it is not declared one-way, so the client still waits for a
        ''' reply message. A normal return therefore means the server finished without a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPT00300DTO)
        
        ''' <summary>
        ''' Parameter names such as poEntity become element names in the request message. Renaming
        ''' one here without the same change on the server stops that argument from being matched.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00300DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPT00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' As a Sub, this End method only completes the exchange, but calling it is still how the
        ''' caller learns whether the delete raised a fault.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Unlike the record operations above, this and every operation below use actions under
        ''' IBPT00300Service. It takes a plain String rather than a DTO and returns a BPT00300DTO
        ''' built by the server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00300Service/getDefaultTermCondition", ReplyAction:="http://tempuri.org/IBPT00300Service/getDefaultTermConditionResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300Service/getDefaultTermConditionR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getDefaultTermCondition(ByVal poParam As String) As BPT00300DTO
        
        ''' <summary>
        ''' This Begin method returns an IAsyncResult at once, so the caller cannot assume the
        ''' request has reached the server when it returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00300Service/getDefaultTermCondition", ReplyAction:="http://tempuri.org/IBPT00300Service/getDefaultTermConditionResponse")>  _
        Function BegingetDefaultTermCondition(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the BPT00300DTO from the reply. A server failure surfaces as an exception here
        ''' rather than as a Nothing result.
        ''' </summary>
        Function EndgetDefaultTermCondition(ByVal result As System.IAsyncResult) As BPT00300DTO
        
        ''' <summary>
        ''' doApproveProcess, doRejectProcess, doRedraftProcess and doSubmitProcess share one shape:
        ''' a BPT00300DTO goes in and nothing comes back. Server-side changes are not copied into
        ''' poParam, so a caller that needs the new state must fetch the record again, for example
        ''' with Svc_R_GetRecord.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00300Service/doApproveProcess", ReplyAction:="http://tempuri.org/IBPT00300Service/doApproveProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300Service/doApproveProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doApproveProcess(ByVal poParam As BPT00300DTO)
        
        ''' <summary>
        ''' Starting the approval this way leaves the caller's thread free. The callback fires on
        ''' completion, possibly on another thread, so any UI work done there may need marshalling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00300Service/doApproveProcess", ReplyAction:="http://tempuri.org/IBPT00300Service/doApproveProcessResponse")>  _
        Function BegindoApproveProcess(ByVal poParam As BPT00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Call this from the callback or after waiting on the IAsyncResult. Only then is a fault
        ''' from the approval raised to the caller.
        ''' </summary>
        Sub EnddoApproveProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' This has the same arguments as doApproveProcess but its own action string, so the server
        ''' routes it to a separate method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00300Service/doRejectProcess", ReplyAction:="http://tempuri.org/IBPT00300Service/doRejectProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300Service/doRejectProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doRejectProcess(ByVal poParam As BPT00300DTO)
        
        ''' <summary>
        ''' The IAsyncResult returned here belongs to this call and must go to EnddoRejectProcess,
        ''' not to the End method of another operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00300Service/doRejectProcess", ReplyAction:="http://tempuri.org/IBPT00300Service/doRejectProcessResponse")>  _
        Function BegindoRejectProcess(ByVal poParam As BPT00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the reject call. With no return value, a normal return tells the caller only
        ''' that no fault came back.
        ''' </summary>
        Sub EnddoRejectProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Its fault contract has a fault action string of its own, while the detail type stays
        ''' R_ServiceExceptions as on every other operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00300Service/doRedraftProcess", ReplyAction:="http://tempuri.org/IBPT00300Service/doRedraftProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300Service/doRedraftProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doRedraftProcess(ByVal poParam As BPT00300DTO)
        
        ''' <summary>
        ''' asyncState is not sent to the server. It stays on the client and only carries caller
        ''' data through to the callback.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00300Service/doRedraftProcess", ReplyAction:="http://tempuri.org/IBPT00300Service/doRedraftProcessResponse")>  _
        Function BegindoRedraftProcess(ByVal poParam As BPT00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the redraft call and raises any fault. If this is never called, a failed
        ''' redraft goes unseen by the caller.
        ''' </summary>
        Sub EnddoRedraftProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Submit follows the same pattern as the three process operations above, with its own
        ''' action and fault action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00300Service/doSubmitProcess", ReplyAction:="http://tempuri.org/IBPT00300Service/doSubmitProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300Service/doSubmitProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doSubmitProcess(ByVal poParam As BPT00300DTO)
        
        ''' <summary>
        ''' The async start of submit takes the same BPT00300DTO first, followed by the callback and
        ''' the state.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00300Service/doSubmitProcess", ReplyAction:="http://tempuri.org/IBPT00300Service/doSubmitProcessResponse")>  _
        Function BegindoSubmitProcess(ByVal poParam As BPT00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the submit call. Like the other Sub End methods, it yields no data even on
        ''' success.
        ''' </summary>
        Sub EnddoSubmitProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Takes a whole BPT00300DTO and returns a separate one. Values the server sets are read
        ''' from the result, not from poParam.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00300Service/getReferenceNo", ReplyAction:="http://tempuri.org/IBPT00300Service/getReferenceNoResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300Service/getReferenceNoR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getReferenceNo(ByVal poParam As BPT00300DTO) As BPT00300DTO
        
        ''' <summary>
        ''' The DTO argument is serialized when this Begin method sends the request, so later edits
        ''' to poParam do not reach the server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00300Service/getReferenceNo", ReplyAction:="http://tempuri.org/IBPT00300Service/getReferenceNoResponse")>  _
        Function BegingetReferenceNo(ByVal poParam As BPT00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks until the reply arrives if it has not already, then returns the server's
        ''' BPT00300DTO or throws its fault.
        ''' </summary>
        Function EndgetReferenceNo(ByVal result As System.IAsyncResult) As BPT00300DTO
        
        ''' <summary>
        ''' Takes a String and answers with a Boolean. A False result is a real answer from the
        ''' server, because a failure arrives as a fault exception instead of a default value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00300Service/getEnableApproveReject", ReplyAction:="http://tempuri.org/IBPT00300Service/getEnableApproveRejectResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300Service/getEnableApproveRejectR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getEnableApproveReject(ByVal poParam As String) As Boolean
        
        ''' <summary>
        ''' Like every Begin method here, this only starts the call. The Boolean answer is available
        ''' only through EndgetEnableApproveReject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00300Service/getEnableApproveReject", ReplyAction:="http://tempuri.org/IBPT00300Service/getEnableApproveRejectResponse")>  _
        Function BegingetEnableApproveReject(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the Boolean carried in the reply. If the call faulted, this throws instead of
        ''' returning False.
        ''' </summary>
        Function EndgetEnableApproveReject(ByVal result As System.IAsyncResult) As Boolean
        
        ''' <summary>
        ''' Takes a full BPT00300DTO but returns only a Boolean, so the reply carries no updated
        ''' record.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00300Service/checkEditFromTenantApps", ReplyAction:="http://tempuri.org/IBPT00300Service/checkEditFromTenantAppsResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300Service/checkEditFromTenantAppsR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function checkEditFromTenantApps(ByVal poParam As BPT00300DTO) As Boolean
        
        ''' <summary>
        ''' The same DTO argument goes first here, then the callback and state, matching the order
        ''' of the synchronous form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00300Service/checkEditFromTenantApps", ReplyAction:="http://tempuri.org/IBPT00300Service/checkEditFromTenantAppsResponse")>  _
        Function BegincheckEditFromTenantApps(ByVal poParam As BPT00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the check and returns the server's Boolean. A fault is thrown here rather than
        ''' turned into False, so callers that treat an error as a negative answer must catch it.
        ''' </summary>
        Function EndcheckEditFromTenantApps(ByVal result As System.IAsyncResult) As Boolean
    End Interface
End Namespace
