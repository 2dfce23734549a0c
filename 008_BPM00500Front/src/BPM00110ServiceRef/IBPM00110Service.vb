' Declares the client-side WCF contract for a record service that exchanges BPM00110DTO objects:
' fetch a record, save it under a given eCRUDMode, delete it, and look up user details. Each
' operation appears twice, as a blocking call and as a Begin/End pair marked AsyncPattern. Both
' forms carry the same Action, so WCF sends them as one operation on the wire. Server faults of
' type R_ServiceExceptions are declared on the blocking forms.
Imports System.Runtime.Serialization

Namespace BPM00110ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name that client endpoint entries in the application
    ''' configuration must use; renaming it without changing the configuration leaves proxies unable
    ''' to find their endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00110ServiceRef.IBPM00110Service")>  _
    Public Interface IBPM00110Service
        
        ''' <summary>
        ''' Action and ReplyAction must equal the server's values exactly or the message is not
        ''' dispatched. Their prefix names a base contract shared by the get, save and delete calls.
        ''' The fault contract lets a server-side R_ServiceExceptions arrive as a typed
        ''' FaultException instead of a generic fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_GetRecordR_ServiceExcepti"& _ 
            "onsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPM00110DTO) As BPM00110DTO
        
        ''' <summary>
        ''' Because it shares the blocking call's Action, WCF treats this pair as the asynchronous
        ''' form of the same operation, so the server needs no separate method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00110DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Paired with BeginSvc_R_GetRecord by name; given the IAsyncResult from that Begin call,
        ''' it returns the reply DTO or throws the fault the call produced.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00110DTO
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_SaveR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00110DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00110DTO
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_DeleteR_ServiceExcepti"& _ 
            "onsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPM00110DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00110DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPM00110DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The action prefix names IBPM00110Service itself, so this operation belongs to this
        ''' contract rather than the shared base; the same DTO type serves as both query parameter
        ''' and result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPM00110Service/getUserDetailById", ReplyAction:="http://tempuri.org/IBPM00110Service/getUserDetailByIdResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00110Service/getUserDetailByIdR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getUserDetailById(ByVal poParam As BPM00110DTO) As BPM00110DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPM00110Service/getUserDetailById", ReplyAction:="http://tempuri.org/IBPM00110Service/getUserDetailByIdResponse")>  _
        Function BegingetUserDetailById(ByVal poParam As BPM00110DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetUserDetailById(ByVal result As System.IAsyncResult) As BPM00110DTO
    End Interface
    
End Namespace
