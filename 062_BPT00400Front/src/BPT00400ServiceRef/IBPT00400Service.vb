' Declares the client-side WCF service contract for a service built around the BPT00400DTO type.
' It covers record read, save and delete calls, plus further calls that take a DTO or a string and
' return a DTO, a Boolean or nothing. Each operation appears three times: a blocking method and a
' Begin/End pair. WCF joins the three into one message exchange because they share the same Action
' and ReplyAction strings. A caller using the pair must pass the IAsyncResult from Begin to the
' matching End, which returns the reply or throws the failure. Faults are declared on the blocking
' forms as a typed R_ServiceExceptions fault.
Option Strict On
Option Explicit On

Imports BPT00400Common

Namespace BPT00400ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the key that a client endpoint's contract setting must match when the
    ''' channel is built from configuration. Renaming it here without changing the configuration
    ''' leaves the client unable to find its endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPT00400ServiceRef.IBPT00400Service")>  _
    Public Interface IBPT00400Service
        
        ''' <summary>
        ''' Blocking read of one record. The argument is serialized into the request, so changes the
        ''' service makes reach the caller only through the returned DTO. Its Action and ReplyAction
        ''' name a base contract rather than this interface, and the three record operations must
        ''' keep that prefix for the service to dispatch them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_GetRecordR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPT00400DTO) As BPT00400DTO
        
        ''' <summary>
        ''' AsyncPattern marks this as the start half of the read. WCF pairs it with
        ''' EndSvc_R_GetRecord by name and with the blocking form by the identical Action, so all
        ''' three strings must stay in step when any one changes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPT00400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Waits for the reply belonging to the given IAsyncResult if it has not yet arrived and
        ''' returns the DTO. A result from a different Begin method is not valid here.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPT00400DTO
        
        ''' <summary>
        ''' Save carries the DTO together with an eCRUDMode value in one request, and the reply DTO
        ''' is the service's copy after the write. A service-side failure comes back as the declared
        ''' R_ServiceExceptions fault rather than as a null result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPT00400DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPT00400DTO
        
        ''' <summary>
        ''' The CRUD mode sits before the callback and state arguments, matching the parameter order
        ''' of the blocking form. WCF needs that match for the two methods to describe one
        ''' operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPT00400DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the save started by BeginSvc_R_Save and returns the DTO from the reply.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPT00400DTO
        
        ''' <summary>
        ''' Delete returns nothing but is still request and reply, because a ReplyAction is set and
        ''' the operation is not one-way. The call therefore returns only after the service answers,
        ''' and a fault reaches the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_DeleteR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPT00400DTO)
        
        ''' <summary>
        ''' Begin half of the delete; the request body holds only the DTO, exactly as in the
        ''' blocking form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00400DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPT00400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns no value but must still be called to observe completion and to surface any fault
        ''' raised by the service.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Unlike the record operations above, this operation and the ones below use Actions under
        ''' this interface's own name. It takes a plain string rather than a DTO and answers with a
        ''' DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00400Service/getDefaultTermCondition", ReplyAction:="http://tempuri.org/IBPT00400Service/getDefaultTermConditionResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400Service/getDefaultTermConditionR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getDefaultTermCondition(ByVal poParam As String) As BPT00400DTO
        
        ''' <summary>
        ''' Begin half of the string-to-DTO lookup; its Action must stay equal to the blocking
        ''' form's.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00400Service/getDefaultTermCondition", ReplyAction:="http://tempuri.org/IBPT00400Service/getDefaultTermConditionResponse")>  _
        Function BegingetDefaultTermCondition(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the lookup and returns the DTO from the reply.
        ''' </summary>
        Function EndgetDefaultTermCondition(ByVal result As System.IAsyncResult) As BPT00400DTO
        
        ''' <summary>
        ''' This operation and the three after it share one shape: a DTO in, nothing out, request
        ''' and reply, with the same fault contract. Only the Action differs between them, and the
        ''' Action is what selects the method the service runs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00400Service/doApproveProcess", ReplyAction:="http://tempuri.org/IBPT00400Service/doApproveProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400Service/doApproveProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doApproveProcess(ByVal poParam As BPT00400DTO)
        
        ''' <summary>
        ''' Begin half of the approve call; pair it with EnddoApproveProcess.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00400Service/doApproveProcess", ReplyAction:="http://tempuri.org/IBPT00400Service/doApproveProcessResponse")>  _
        Function BegindoApproveProcess(ByVal poParam As BPT00400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must be called to learn whether the approve call succeeded, since any fault is raised
        ''' here.
        ''' </summary>
        Sub EnddoApproveProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Same shape as the approve call; only the Action tells the service to run the reject
        ''' step.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00400Service/doRejectProcess", ReplyAction:="http://tempuri.org/IBPT00400Service/doRejectProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400Service/doRejectProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doRejectProcess(ByVal poParam As BPT00400DTO)
        
        ''' <summary>
        ''' Begin half of the reject call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00400Service/doRejectProcess", ReplyAction:="http://tempuri.org/IBPT00400Service/doRejectProcessResponse")>  _
        Function BegindoRejectProcess(ByVal poParam As BPT00400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Raises any fault from the reject call.
        ''' </summary>
        Sub EnddoRejectProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Same shape again, routed to the redraft step by its Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00400Service/doRedraftProcess", ReplyAction:="http://tempuri.org/IBPT00400Service/doRedraftProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400Service/doRedraftProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doRedraftProcess(ByVal poParam As BPT00400DTO)
        
        ''' <summary>
        ''' Begin half of the redraft call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00400Service/doRedraftProcess", ReplyAction:="http://tempuri.org/IBPT00400Service/doRedraftProcessResponse")>  _
        Function BegindoRedraftProcess(ByVal poParam As BPT00400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Raises any fault from the redraft call.
        ''' </summary>
        Sub EnddoRedraftProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Same shape again, routed to the submit step by its Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00400Service/doSubmitProcess", ReplyAction:="http://tempuri.org/IBPT00400Service/doSubmitProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400Service/doSubmitProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doSubmitProcess(ByVal poParam As BPT00400DTO)
        
        ''' <summary>
        ''' Begin half of the submit call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00400Service/doSubmitProcess", ReplyAction:="http://tempuri.org/IBPT00400Service/doSubmitProcessResponse")>  _
        Function BegindoSubmitProcess(ByVal poParam As BPT00400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Raises any fault from the submit call.
        ''' </summary>
        Sub EnddoSubmitProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Sends a DTO and receives a different DTO instance from the reply, so the caller must
        ''' read any value the service fills in from the returned object, not from the argument.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00400Service/getReferenceNo", ReplyAction:="http://tempuri.org/IBPT00400Service/getReferenceNoResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400Service/getReferenceNoR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getReferenceNo(ByVal poParam As BPT00400DTO) As BPT00400DTO
        
        ''' <summary>
        ''' Begin half of the reference number call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00400Service/getReferenceNo", ReplyAction:="http://tempuri.org/IBPT00400Service/getReferenceNoResponse")>  _
        Function BegingetReferenceNo(ByVal poParam As BPT00400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the DTO carried in the reply.
        ''' </summary>
        Function EndgetReferenceNo(ByVal result As System.IAsyncResult) As BPT00400DTO
        
        ''' <summary>
        ''' Takes a string and returns a Boolean from the reply. A service error arrives as a fault
        ''' rather than as False, so False always means the service answered with that value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00400Service/getEnableApproveReject", ReplyAction:="http://tempuri.org/IBPT00400Service/getEnableApproveRejectResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400Service/getEnableApproveRejectR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getEnableApproveReject(ByVal poParam As String) As Boolean
        
        ''' <summary>
        ''' Begin half of the string-to-Boolean check.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00400Service/getEnableApproveReject", ReplyAction:="http://tempuri.org/IBPT00400Service/getEnableApproveRejectResponse")>  _
        Function BegingetEnableApproveReject(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the Boolean from the reply or throws the fault.
        ''' </summary>
        Function EndgetEnableApproveReject(ByVal result As System.IAsyncResult) As Boolean
        
        ''' <summary>
        ''' Same Boolean reply as the check above, but its input is a whole DTO rather than a
        ''' string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00400Service/checkEditFromTenantApps", ReplyAction:="http://tempuri.org/IBPT00400Service/checkEditFromTenantAppsResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400Service/checkEditFromTenantAppsR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function checkEditFromTenantApps(ByVal poParam As BPT00400DTO) As Boolean
        
        ''' <summary>
        ''' Begin half of the DTO-to-Boolean check.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00400Service/checkEditFromTenantApps", ReplyAction:="http://tempuri.org/IBPT00400Service/checkEditFromTenantAppsResponse")>  _
        Function BegincheckEditFromTenantApps(ByVal poParam As BPT00400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the check and returns its Boolean, or throws the declared fault.
        ''' </summary>
        Function EndcheckEditFromTenantApps(ByVal result As System.IAsyncResult) As Boolean
        
    End Interface
    
End Namespace
