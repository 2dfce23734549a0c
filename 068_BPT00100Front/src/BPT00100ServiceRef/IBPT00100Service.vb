Option Strict On
Option Explicit On


Namespace BPT00100ServiceRef
    
    ''' <summary>
    ''' Generated WCF client contract. Every Action and ReplyAction string has to match the server's
    ''' contract exactly, or the request is not dispatched. Change it by regenerating the reference,
    ''' not by hand. Endpoint configuration must name the contract as
    ''' "BPT00100ServiceRef.IBPT00100Service", not by its full namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPT00100ServiceRef.IBPT00100Service")>  _
    Public Interface IBPT00100Service
        
        ''' <summary>
        ''' The get, save and delete actions use the R_IServicebaseOf_BPT00100DTO prefix, while the
        ''' other operations use IBPT00100Service. These three come from a generic base contract on
        ''' the server, so renaming their prefix to match the interface breaks dispatch.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPT00100DTO) As BPT00100DTO
        
        ''' <summary>
        ''' The Begin/End pair shares the synchronous method's Action and ReplyAction, so both
        ''' styles reach the same server operation. The End method needs no attribute of its own
        ''' because WCF pairs it with the Begin method by name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Pass the IAsyncResult returned by the matching Begin call, once. Any fault raised during
        ''' the call is thrown here, not from Begin.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPT00100DTO
        
        ''' <summary>
        ''' Svc_R_Save sends the entity and the eCRUDMode value together in one request. The
        ''' returned BPT00100DTO is a new object built from the reply message, so anything the
        ''' server sets shows up only on the return value and never on the poEntity instance that
        ''' was passed in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPT00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPT00100DTO
        
        ''' <summary>
        ''' The Begin parameters have to keep the same order and names as Svc_R_Save, with callback
        ''' and asyncState added at the end. WCF builds the request body from the leading parameters
        ''' and uses their names as element names, so renaming poEntity or poCRUDMode changes the
        ''' message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPT00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Calling EndSvc_R_Save before the reply has arrived blocks until the reply comes in, and
        ''' then returns the same kind of fresh BPT00100DTO that the synchronous Svc_R_Save returns.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPT00100DTO
        
        ''' <summary>
        ''' Svc_R_Delete returns nothing but is not marked IsOneWay, so it is still request-reply.
        ''' The caller waits for the DeleteResponse message, and an R_ServiceExceptions fault still
        ''' comes back as a typed FaultException instead of being dropped.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPT00100DTO)
        
        ''' <summary>
        ''' The asyncState value is not sent to the server. It is handed back through
        ''' IAsyncResult.AsyncState so the callback can match this delete to the code that started
        ''' it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPT00100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EndSvc_R_Delete has no return value, but it still has to be called. If it is skipped, a
        ''' failed delete is never seen by the caller.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The fault Action is split across two lines, and the trailing empty string adds nothing.
        ''' The joined value must still equal the server's fault action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00100Service/getDefaultTermCondition", ReplyAction:="http://tempuri.org/IBPT00100Service/getDefaultTermConditionResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100Service/getDefaultTermConditionR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getDefaultTermCondition(ByVal poParam As String) As BPT00100DTO
        
        ''' <summary>
        ''' The Begin form keeps the String parameter named poParam, the same as the synchronous
        ''' getDefaultTermCondition. Both forms map to one server operation, so they must produce
        ''' identical request bodies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00100Service/getDefaultTermCondition", ReplyAction:="http://tempuri.org/IBPT00100Service/getDefaultTermConditionResponse")>  _
        Function BegingetDefaultTermCondition(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The BPT00100DTO returned here comes from the reply of getDefaultTermCondition and has
        ''' nothing to do with any object the caller already holds.
        ''' </summary>
        Function EndgetDefaultTermCondition(ByVal result As System.IAsyncResult) As BPT00100DTO
        
        ''' <summary>
        ''' getReferenceNo takes a BPT00100DTO and returns another one. Because parameters are
        ''' serialized, changes the server makes to poParam do not flow back, and callers have to
        ''' read the returned instance to see them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00100Service/getReferenceNo", ReplyAction:="http://tempuri.org/IBPT00100Service/getReferenceNoResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100Service/getReferenceNoR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getReferenceNo(ByVal poParam As BPT00100DTO) As BPT00100DTO
        
        ''' <summary>
        ''' This is the async form of getReferenceNo, sharing its Action, so the server cannot tell
        ''' which client style made the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00100Service/getReferenceNo", ReplyAction:="http://tempuri.org/IBPT00100Service/getReferenceNoResponse")>  _
        Function BegingetReferenceNo(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The returned BPT00100DTO is deserialized from the getReferenceNoResponse reply and is a
        ''' different object from the one given to BegingetReferenceNo.
        ''' </summary>
        Function EndgetReferenceNo(ByVal result As System.IAsyncResult) As BPT00100DTO
        
        ''' <summary>
        ''' doApproveProcess, doRejectProcess, doRedraftProcess and doSubmitProcess all take a
        ''' single BPT00100DTO, return nothing, and declare the same R_ServiceExceptions fault. On
        ''' the client side they differ only in their Action strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00100Service/doApproveProcess", ReplyAction:="http://tempuri.org/IBPT00100Service/doApproveProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100Service/doApproveProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doApproveProcess(ByVal poParam As BPT00100DTO)
        
        ''' <summary>
        ''' BegindoApproveProcess starts the same approve request as the synchronous call. The
        ''' request is sent when Begin is called, not when End is called.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00100Service/doApproveProcess", ReplyAction:="http://tempuri.org/IBPT00100Service/doApproveProcessResponse")>  _
        Function BegindoApproveProcess(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EnddoApproveProcess only ends the approve call. A successful return means the reply
        ''' message arrived without a fault.
        ''' </summary>
        Sub EnddoApproveProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' doRejectProcess is a request-reply operation with no result. Completing without an
        ''' exception is the only sign that the server accepted the reject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00100Service/doRejectProcess", ReplyAction:="http://tempuri.org/IBPT00100Service/doRejectProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100Service/doRejectProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doRejectProcess(ByVal poParam As BPT00100DTO)
        
        ''' <summary>
        ''' BegindoRejectProcess shares its Action and ReplyAction with doRejectProcess. Editing one
        ''' string without the other would split them into two separate operations that do not line
        ''' up.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00100Service/doRejectProcess", ReplyAction:="http://tempuri.org/IBPT00100Service/doRejectProcessResponse")>  _
        Function BegindoRejectProcess(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EnddoRejectProcess needs the IAsyncResult from BegindoRejectProcess. A result from any
        ''' other Begin call does not belong to this operation.
        ''' </summary>
        Sub EnddoRejectProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' doRedraftProcess follows the same request-reply, no-result pattern as approve and
        ''' reject, with the fault action suffixed R_ServiceExceptionsFault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00100Service/doRedraftProcess", ReplyAction:="http://tempuri.org/IBPT00100Service/doRedraftProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100Service/doRedraftProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doRedraftProcess(ByVal poParam As BPT00100DTO)
        
        ''' <summary>
        ''' BegindoRedraftProcess sends poParam when it is called. Changes made to that object after
        ''' Begin returns are not part of the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00100Service/doRedraftProcess", ReplyAction:="http://tempuri.org/IBPT00100Service/doRedraftProcessResponse")>  _
        Function BegindoRedraftProcess(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EnddoRedraftProcess ends the redraft call and, apart from any fault, gives the caller
        ''' nothing back.
        ''' </summary>
        Sub EnddoRedraftProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' doSubmitProcess declares a fault action written on a single line, unlike the split
        ''' strings elsewhere in this interface.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00100Service/doSubmitProcess", ReplyAction:="http://tempuri.org/IBPT00100Service/doSubmitProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100Service/doSubmitProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub doSubmitProcess(ByVal poParam As BPT00100DTO)
        
        ''' <summary>
        ''' BegindoSubmitProcess uses the same Action as doSubmitProcess, so both the synchronous
        ''' and async client styles reach the same submit operation on the server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00100Service/doSubmitProcess", ReplyAction:="http://tempuri.org/IBPT00100Service/doSubmitProcessResponse")>  _
        Function BegindoSubmitProcess(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EnddoSubmitProcess has to be matched with the IAsyncResult from BegindoSubmitProcess to
        ''' finish the submit call.
        ''' </summary>
        Sub EnddoSubmitProcess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The fault Action is split mid-word. The joined string must stay identical to the
        ''' server's.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00100Service/getEnableApproveReject", ReplyAction:="http://tempuri.org/IBPT00100Service/getEnableApproveRejectResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100Service/getEnableApproveRejectR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getEnableApproveReject(ByVal poParam As String) As Boolean
        
        ''' <summary>
        ''' getEnableApproveReject takes a String and returns a Boolean. The async form keeps that
        ''' String parameter named poParam so the request body is the same as the synchronous
        ''' call's.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00100Service/getEnableApproveReject", ReplyAction:="http://tempuri.org/IBPT00100Service/getEnableApproveRejectResponse")>  _
        Function BegingetEnableApproveReject(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' In the async style, EndgetEnableApproveReject is the only place the Boolean result can
        ''' be read. IAsyncResult itself does not carry it.
        ''' </summary>
        Function EndgetEnableApproveReject(ByVal result As System.IAsyncResult) As Boolean
        
        ''' <summary>
        ''' Here the fault action is split after the letter F, not after Fa as in
        ''' getEnableApproveReject. A text search for the full fault action string will not find
        ''' either line.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPT00100Service/checkEditFromTenantApps", ReplyAction:="http://tempuri.org/IBPT00100Service/checkEditFromTenantAppsResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100Service/checkEditFromTenantAppsR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function checkEditFromTenantApps(ByVal poParam As BPT00100DTO) As Boolean
        
        ''' <summary>
        ''' BegincheckEditFromTenantApps serializes the BPT00100DTO at call time and shares its
        ''' Action with checkEditFromTenantApps.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPT00100Service/checkEditFromTenantApps", ReplyAction:="http://tempuri.org/IBPT00100Service/checkEditFromTenantAppsResponse")>  _
        Function BegincheckEditFromTenantApps(ByVal poParam As BPT00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EndcheckEditFromTenantApps returns the Boolean from the checkEditFromTenantAppsResponse
        ''' reply. It blocks if the reply has not arrived yet.
        ''' </summary>
        Function EndcheckEditFromTenantApps(ByVal result As System.IAsyncResult) As Boolean
    End Interface
End Namespace
