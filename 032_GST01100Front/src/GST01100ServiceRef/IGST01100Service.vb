' Declares the client-side WCF service contract for GST01100 records, through which a client
' channel or proxy sends a GST01100DTO to the service and gets results back. There are three
' record operations (get, save, delete) and four more calls (approval description, approval user
' check, user right check, validation). Each operation has a blocking method and a Begin/End pair
' with the same Action and ReplyAction, so both styles send the same SOAP message. Service
' failures can arrive as an R_Common.R_ServiceExceptions fault instead of a normal reply.
Option Strict On
Option Explicit On


Namespace GST01100ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name that client endpoint configuration must match
    ''' exactly, so renaming the interface alone leaves config entries pointing at this string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GST01100ServiceRef.IGST01100Service")>  _
    Public Interface IGST01100Service
        
        ''' <summary>
        ''' The fault contract lets the service return R_ServiceExceptions as a typed SOAP fault
        ''' detail, which the client receives as a FaultException of that type rather than a generic
        ''' communication error. The Action URIs use the R_IServicebaseOf_GST01100DTO prefix, not
        ''' the interface name, so they must stay equal to the server's actions or messages will not
        ''' be dispatched.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),  _
            Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_GetRecordR_ServiceExcepti"& _ 
            "onsFault",  _
            Name:="R_ServiceExceptions",  _
            [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_GetRecordResponse")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GST01100DTO) As GST01100DTO
        
        ''' <summary>
        ''' With AsyncPattern set, WCF treats this Begin method and the End method below as one
        ''' asynchronous form of Svc_R_GetRecord, as the identical Action and ReplyAction show. The
        ''' callback runs when the reply arrives, and asyncState is handed back through the
        ''' IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by the matching Begin call; it blocks until the
        ''' reply arrives, then returns the DTO or raises any fault the service sent.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GST01100DTO
        
        ''' <summary>
        ''' Save is the only record operation that takes a second argument, the R_Common.eCRUDMode
        ''' value, which travels in the same request as the entity.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),  _
            Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_SaveR_ServiceExceptionsF"& _ 
            "ault",  _
            Name:="R_ServiceExceptions",  _
            [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_SaveResponse")>  _
        Function Svc_R_Save(ByVal poEntity As GST01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GST01100DTO
        
        ''' <summary>
        ''' The Begin form adds callback and asyncState after the two data arguments, in the same
        ''' order as the blocking method, with the same Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GST01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GST01100DTO
        
        ''' <summary>
        ''' Delete is declared as a Sub, so the request still waits for the DeleteResponse reply,
        ''' but the reply carries no entity.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),  _
            Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_DeleteR_ServiceExceptions"& _ 
            "Fault",  _
            Name:="R_ServiceExceptions",  _
            [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_DeleteResponse")>  _
        Sub Svc_R_Delete(ByVal poEntity As GST01100DTO)
        
        ''' <summary>
        ''' Because the blocking delete returns nothing, the matching End method below is also a Sub
        ''' and only completes the call or raises a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' From here on the Action URIs use the IGST01100Service prefix instead of the
        ''' R_IServicebaseOf_GST01100DTO prefix, so the two groups of operations have different
        ''' routing strings.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),  _
            Action:="http://tempuri.org/IGST01100Service/GetApprovalDescriptionR_ServiceExceptionsF"& _ 
            "ault",  _
            Name:="R_ServiceExceptions",  _
            [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST01100Service/GetApprovalDescription", ReplyAction:="http://tempuri.org/IGST01100Service/GetApprovalDescriptionResponse")>  _
        Function GetApprovalDescription(ByVal poParam As GST01100DTO) As GST01100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST01100Service/GetApprovalDescription", ReplyAction:="http://tempuri.org/IGST01100Service/GetApprovalDescriptionResponse")>  _
        Function BeginGetApprovalDescription(ByVal poParam As GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetApprovalDescription(ByVal result As System.IAsyncResult) As GST01100DTO
        
        ''' <summary>
        ''' Like the other custom operations, it takes the whole GST01100DTO as its parameter and
        ''' returns a GST01100DTO, so callers read the result from fields of the returned object.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),  _
            Action:="http://tempuri.org/IGST01100Service/CheckApprovalUserR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions",  _
            [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST01100Service/CheckApprovalUser", ReplyAction:="http://tempuri.org/IGST01100Service/CheckApprovalUserResponse")>  _
        Function CheckApprovalUser(ByVal poParam As GST01100DTO) As GST01100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST01100Service/CheckApprovalUser", ReplyAction:="http://tempuri.org/IGST01100Service/CheckApprovalUserResponse")>  _
        Function BeginCheckApprovalUser(ByVal poParam As GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCheckApprovalUser(ByVal result As System.IAsyncResult) As GST01100DTO
        
        ''' <summary>
        ''' Only the attribute order differs from the other operations here; the order of attributes
        ''' does not change the contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST01100Service/CheckUserRight", ReplyAction:="http://tempuri.org/IGST01100Service/CheckUserRightResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),  _
            Action:="http://tempuri.org/IGST01100Service/CheckUserRightR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions",  _
            [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckUserRight(ByVal poParam As GST01100DTO) As GST01100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST01100Service/CheckUserRight", ReplyAction:="http://tempuri.org/IGST01100Service/CheckUserRightResponse")>  _
        Function BeginCheckUserRight(ByVal poParam As GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCheckUserRight(ByVal result As System.IAsyncResult) As GST01100DTO
        
        ''' <summary>
        ''' Validation is the only operation that returns an Integer instead of a DTO; this contract
        ''' does not say what the number means.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),  _
            Action:="http://tempuri.org/IGST01100Service/ValidationR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions",  _
            [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST01100Service/Validation", ReplyAction:="http://tempuri.org/IGST01100Service/ValidationResponse")>  _
        Function Validation(ByVal poParam As GST01100DTO) As Integer
        
        ''' <summary>
        ''' The async form of Validation follows the same Begin/End pairing as the others, and its
        ''' result type comes from the End method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST01100Service/Validation", ReplyAction:="http://tempuri.org/IGST01100Service/ValidationResponse")>  _
        Function BeginValidation(ByVal poParam As GST01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the same Integer as the blocking Validation once the reply for this IAsyncResult
        ''' has arrived.
        ''' </summary>
        Function EndValidation(ByVal result As System.IAsyncResult) As Integer
    End Interface
    
End Namespace
