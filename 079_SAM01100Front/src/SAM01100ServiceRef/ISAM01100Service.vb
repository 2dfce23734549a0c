' Declares the client-side WCF contract for a remote service that reads, saves and deletes
' SAM01100DTO records and saves a string-to-string dictionary of general access settings. Each
' operation comes in a blocking form and as a Begin/End pair in the IAsyncResult pattern. Each
' pair shares its Action and ReplyAction with the blocking form, so both map to the same server
' operation. A caller who starts a call with a Begin method must pass the returned IAsyncResult to
' the matching End method to collect the result or the failure.
Option Strict On
Option Explicit On


Namespace SAM01100ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the key WCF uses to find this contract's client endpoint in
    ''' configuration, so the string must match the endpoint entry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01100ServiceRef.ISAM01100Service")>  _
    Public Interface ISAM01100Service
        
        ''' <summary>
        ''' The Action and ReplyAction strings are what the server dispatches on, so they must stay
        ''' identical to the server's. The fault contract lets a server-side R_ServiceExceptions
        ''' reach the caller as a typed fault rather than a generic one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM01100DTO) As SAM01100DTO
        
        ''' <summary>
        ''' AsyncPattern together with the same Action as Svc_R_GetRecord makes WCF treat this
        ''' Begin/End pair as another way to call that single operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End methods carry no attribute because WCF pairs them with their Begin method by name;
        ''' the returned DTO, or the exception, is delivered here.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01100DTO
        
        ''' <summary>
        ''' The CRUD mode travels with the entity so one operation serves each kind of save, and the
        ''' server's copy of the entity is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM01100DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode) As SAM01100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM01100DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01100DTO
        
        ''' <summary>
        ''' The operation is not one-way, so even without a return value the caller waits for the
        ''' reply and can receive a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM01100DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' These action strings are scoped to ISAM01100Service itself, while the record operations
        ''' above use the generic base contract's scope.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01100Service/saveGeneralAccess", ReplyAction:="http://tempuri.org/ISAM01100Service/saveGeneralAccessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01100Service/saveGeneralAccessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub saveGeneralAccess(ByVal poNewEntity As System.Collections.Generic.Dictionary(Of String, String))
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01100Service/saveGeneralAccess", ReplyAction:="http://tempuri.org/ISAM01100Service/saveGeneralAccessResponse")>  _
        Function BeginsaveGeneralAccess(ByVal poNewEntity As System.Collections.Generic.Dictionary(Of String, String), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns nothing, but it must still be called to finish the call and observe any fault.
        ''' </summary>
        Sub EndsaveGeneralAccess(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
