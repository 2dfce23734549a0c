' Declares the client-side WCF contract for the GSM01020 service. A proxy or ChannelFactory built
' over this interface turns each call into a SOAP request, and its action string must match the
' server's operation. Every operation appears three times: a blocking method, and a Begin/End pair
' marked AsyncPattern with the same action and reply action. WCF folds the pair into the same
' operation, so either style reaches the same server code. The Begin method starts the request and
' returns an IAsyncResult, and the matching End method must be called with that object to get the
' result or the exception. The three record operations use an action prefix from a generic base
' contract over GSM01020DTO, while the lookup, check and list-save operations use the
' IGSM01020Service prefix, so both prefixes must stay as the server publishes them.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace GSM01020ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the key a client endpoint in the application's configuration uses to
    ''' name this contract. Renaming the interface without keeping this value, or changing the value
    ''' alone, stops the endpoint from binding to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01020ServiceRef.IGSM01020Service")>  _
    Public Interface IGSM01020Service
        
        ''' <summary>
        ''' Fetches one record: the DTO passed in is sent as the request and a GSM01020DTO comes
        ''' back as the reply. A server failure reported as R_ServiceExceptions reaches the caller
        ''' as a typed fault. The fault name and namespace given in FaultContract must match the
        ''' server's data contract, or the fault detail will not deserialize.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM01020DTO) As GSM01020DTO
        
        ''' <summary>
        ''' Asynchronous form of Svc_R_GetRecord, and its action equals the blocking one, which is
        ''' what lets WCF treat both as one operation. The callback runs when the reply arrives, and
        ''' asyncState is handed back through the IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginSvc_R_GetRecord. It waits until the reply
        ''' is in and rethrows any fault raised during the call.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01020DTO
        
        ''' <summary>
        ''' Saves the entity with the eCRUDMode given and returns the DTO the server sends back; the
        ''' object passed in is not updated. Callers should read results from the return value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSM01020DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode) As GSM01020DTO
        
        ''' <summary>
        ''' Begin half of the save call; the CRUD mode travels in the same request as the entity,
        ''' just as in the blocking method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM01020DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01020DTO
        
        ''' <summary>
        ''' Deletes by the DTO sent. As a Sub without IsOneWay it is still request-reply, so the
        ''' call returns only after the server replies, and a server fault is raised here instead of
        ''' being lost.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM01020DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01020DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns nothing, but calling it is still needed to see the outcome, because a failed
        ''' delete surfaces only when this End method runs.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Returns a list of GSM01020CmbDTO for the parameters in the DTO; unlike the record
        ''' operations, its action uses the IGSM01020Service prefix.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/getCmbDept", ReplyAction:="http://tempuri.org/IGSM01020Service/getCmbDeptResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/getCmbDeptR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbDept(ByVal poParam As GSM01020DTO) As System.Collections.Generic.List(Of GSM01020CmbDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/getCmbDept", ReplyAction:="http://tempuri.org/IGSM01020Service/getCmbDeptResponse")>  _
        Function BegingetCmbDept(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetCmbDept(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GSM01020CmbDTO)
        
        ''' <summary>
        ''' Returns a bare Integer in the reply body instead of a DTO, and the asynchronous pair
        ''' below returns the same Integer from EndgetMaxSeq.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/getMaxSeq", ReplyAction:="http://tempuri.org/IGSM01020Service/getMaxSeqResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/getMaxSeqR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getMaxSeq(ByVal poParam As GSM01020DTO) As Integer
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/getMaxSeq", ReplyAction:="http://tempuri.org/IGSM01020Service/getMaxSeqResponse")>  _
        Function BegingetMaxSeq(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetMaxSeq(ByVal result As System.IAsyncResult) As Integer
        
        ''' <summary>
        ''' Returns one String for the DTO sent, so the caller gets a single text value rather than
        ''' a list as getCmbDept returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/getCmbDepartmentDESC", ReplyAction:="http://tempuri.org/IGSM01020Service/getCmbDepartmentDESCResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/getCmbDepartmentDESCR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbDepartmentDESC(ByVal poParam As GSM01020DTO) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/getCmbDepartmentDESC", ReplyAction:="http://tempuri.org/IGSM01020Service/getCmbDepartmentDESCResponse")>  _
        Function BegingetCmbDepartmentDESC(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetCmbDepartmentDESC(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Sends the whole list of GSM01020DTO in one request, so the server receives every item
        ''' together, and an empty list still makes a call. Like the other Subs here, it waits for
        ''' the reply and reports faults.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/saveApprovalSequence", ReplyAction:="http://tempuri.org/IGSM01020Service/saveApprovalSequenceResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/saveApprovalSequenceR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub saveApprovalSequence(ByVal poParam As System.Collections.Generic.List(Of GSM01020DTO))
        
        ''' <summary>
        ''' Asynchronous form of saveApprovalSequence taking the same list. EndsaveApprovalSequence
        ''' has no return value and serves only to complete the call and raise any fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/saveApprovalSequence", ReplyAction:="http://tempuri.org/IGSM01020Service/saveApprovalSequenceResponse")>  _
        Function BeginsaveApprovalSequence(ByVal poParam As System.Collections.Generic.List(Of GSM01020DTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndsaveApprovalSequence(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Replies with a GSM01020UserAppDTO, the only reply type in this contract that is neither
        ''' GSM01020DTO, a list of GSM01020CmbDTO nor a primitive value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/GSL00300DESC", ReplyAction:="http://tempuri.org/IGSM01020Service/GSL00300DESCResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/GSL00300DESCR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GSL00300DESC(ByVal poParam As GSM01020DTO) As GSM01020UserAppDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/GSL00300DESC", ReplyAction:="http://tempuri.org/IGSM01020Service/GSL00300DESCResponse")>  _
        Function BeginGSL00300DESC(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGSL00300DESC(ByVal result As System.IAsyncResult) As GSM01020UserAppDTO
        
        ''' <summary>
        ''' cekDeptMode, cekDeptSamUser, cekUserId and cekSequence share one shape: a GSM01020DTO in
        ''' and a Boolean out, each with its own action. The server tells them apart only by that
        ''' action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/cekDeptMode", ReplyAction:="http://tempuri.org/IGSM01020Service/cekDeptModeResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/cekDeptModeR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekDeptMode(ByVal poParam As GSM01020DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/cekDeptMode", ReplyAction:="http://tempuri.org/IGSM01020Service/cekDeptModeResponse")>  _
        Function BegincekDeptMode(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndcekDeptMode(ByVal result As System.IAsyncResult) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/cekDeptSamUser", ReplyAction:="http://tempuri.org/IGSM01020Service/cekDeptSamUserResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/cekDeptSamUserR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekDeptSamUser(ByVal poParam As GSM01020DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/cekDeptSamUser", ReplyAction:="http://tempuri.org/IGSM01020Service/cekDeptSamUserResponse")>  _
        Function BegincekDeptSamUser(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndcekDeptSamUser(ByVal result As System.IAsyncResult) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/cekUserId", ReplyAction:="http://tempuri.org/IGSM01020Service/cekUserIdResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/cekUserIdR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekUserId(ByVal poParam As GSM01020DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/cekUserId", ReplyAction:="http://tempuri.org/IGSM01020Service/cekUserIdResponse")>  _
        Function BegincekUserId(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndcekUserId(ByVal result As System.IAsyncResult) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01020Service/cekSequence", ReplyAction:="http://tempuri.org/IGSM01020Service/cekSequenceResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01020Service/cekSequenceR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekSequence(ByVal poParam As GSM01020DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01020Service/cekSequence", ReplyAction:="http://tempuri.org/IGSM01020Service/cekSequenceResponse")>  _
        Function BegincekSequence(ByVal poParam As GSM01020DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndcekSequence(ByVal result As System.IAsyncResult) As Boolean
    End Interface
    
End Namespace
