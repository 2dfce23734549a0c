Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel
Imports R_Common
Imports System.Runtime.Serialization


Namespace GSM00100ServiceRef

''' <summary>
''' ConfigurationName must match the contract attribute of an endpoint in the client config, or the
''' endpoint cannot be resolved.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM00100ServiceRef.IGSM00100Service")>  _
Public Interface IGSM00100Service
    
    ''' <summary>
    ''' Action and ReplyAction must equal the server's exactly. The record operations sit under the
    ''' R_IServicebaseOf_GSM00100DTO prefix, not IGSM00100Service, and renaming either breaks
    ''' dispatch.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_GetRecordResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function Svc_R_GetRecord(ByVal poEntity As GSM00100DTO) As GSM00100DTO
    
    ''' <summary>
    ''' This Begin/End pair uses the same Action as the synchronous call, so both are the same wire
    ''' operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_GetRecordResponse")>  _
    Function BeginSvc_R_GetRecord(ByVal poEntity As GSM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' End methods carry no attributes. They are paired with their Begin method by name.
    ''' </summary>
    Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM00100DTO
    
    ''' <summary>
    ''' Each parameter name here is also the element name of that value in the message body, so
    ''' poEntity and poCRUDMode must match the server's parameter names or the server will not
    ''' receive them. The returned GSM00100DTO is a new object deserialized from the reply, so
    ''' callers should read the saved values from it, not from the entity they passed in. A declared
    ''' R_ServiceExceptions fault reaches the caller as a FaultException of that type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_SaveResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function Svc_R_Save(ByVal poEntity As GSM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM00100DTO
    
    ''' <summary>
    ''' The parameters are the same as the synchronous call's, in the same order, followed by the
    ''' callback and a state object. The state object comes back as IAsyncResult.AsyncState. Begin
    ''' methods declare no fault contract, so a server fault is thrown only when the matching End
    ''' method is called.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_SaveResponse")>  _
    Function BeginSvc_R_Save(ByVal poEntity As GSM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Call this once, with the IAsyncResult returned by BeginSvc_R_Save. It either returns the
    ''' reply entity or throws the fault that the server sent.
    ''' </summary>
    Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM00100DTO
    
    ''' <summary>
    ''' This is a Sub but not a one-way operation, because IsOneWay is not set. The client still
    ''' waits for an empty reply, so a delete that fails on the server throws here instead of
    ''' passing silently.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_DeleteResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Sub Svc_R_Delete(ByVal poEntity As GSM00100DTO)
    
    ''' <summary>
    ''' The Begin method still returns an IAsyncResult even though the synchronous delete returns
    ''' nothing, because that handle is what EndSvc_R_Delete needs.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00100DTO/Svc_R_DeleteResponse")>  _
    Function BeginSvc_R_Delete(ByVal poEntity As GSM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Call this even though it returns nothing. It is the only point at which a failed
    ''' asynchronous delete raises its fault.
    ''' </summary>
    Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    
    ''' <summary>
    ''' CheckDelete and TestSendEmail use the IGSM00100Service prefix, unlike the record operations
    ''' above.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM00100Service/CheckDelete", ReplyAction:="http://tempuri.org/IGSM00100Service/CheckDeleteResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00100Service/CheckDeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function CheckDelete(ByVal poParam As GSM00100DTO) As Boolean
    
    ''' <summary>
    ''' CheckDelete sends the entity as poParam rather than poEntity. The element name on the wire
    ''' follows that name, so it must stay poParam.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM00100Service/CheckDelete", ReplyAction:="http://tempuri.org/IGSM00100Service/CheckDeleteResponse")>  _
    Function BeginCheckDelete(ByVal poParam As GSM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' This returns the Boolean carried in the CheckDelete reply, or throws the declared fault.
    ''' </summary>
    Function EndCheckDelete(ByVal result As System.IAsyncResult) As Boolean
    
    ''' <summary>
    ''' TestSendEmail is the only operation that takes an EmailDTO instead of a GSM00100DTO. Like
    ''' delete, it is request-reply with no result, so an error on the server arrives here as a
    ''' fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM00100Service/TestSendEmail", ReplyAction:="http://tempuri.org/IGSM00100Service/TestSendEmailResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00100Service/TestSendEmailR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Sub TestSendEmail(ByVal poParam As EmailDTO)
    
    ''' <summary>
    ''' This takes the same EmailDTO followed by the callback and state object, and any failure is
    ''' deferred to EndTestSendEmail.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM00100Service/TestSendEmail", ReplyAction:="http://tempuri.org/IGSM00100Service/TestSendEmailResponse")>  _
    Function BeginTestSendEmail(ByVal poParam As EmailDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Call this once, with the IAsyncResult from BeginTestSendEmail, to complete the send and
    ''' surface any fault.
    ''' </summary>
    Sub EndTestSendEmail(ByVal result As System.IAsyncResult)
    
End Interface

End Namespace
