' Declares the client-side WCF contract for single-record operations on SAM02600DTO: fetch one
' record, save it, and delete it. Each operation appears twice, as a blocking call and as a
' Begin/End pair that shares its Action and ReplyAction, so both forms send the same message on
' the wire. The Action URIs name a generic base contract (R_IServicebaseOf_SAM02600DTO), so the
' service side must expose that contract name.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports R_Common
Imports SAM02600Common
Imports System.ServiceModel

Namespace SAM02600ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the key WCF uses to match this contract to a client endpoint in
    ''' configuration, so renaming it requires the same change in the config file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM02600ServiceRef.ISAM02600Service")>  _
    Public Interface ISAM02600Service
        
        ''' <summary>
        ''' The DTO goes out as the request and the filled DTO comes back; a service failure arrives
        ''' as a FaultException carrying R_ServiceExceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM02600DTO) As SAM02600DTO
        
        ''' <summary>
        ''' AsyncPattern with the same Action makes WCF treat this Begin/End pair as the same
        ''' operation, so the fault contract on the blocking form also covers it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02600DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginSvc_R_GetRecord and blocks until the reply arrives; any
        ''' service fault is thrown here rather than in Begin.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02600DTO
        
        ''' <summary>
        ''' The CRUD mode travels with the entity, so one operation serves every mode that eCRUDMode
        ''' defines, and the saved DTO is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM02600DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02600DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM02600DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02600DTO
        
        ''' <summary>
        ''' Returns no value, but it is still request-reply because a ReplyAction is set, so the
        ''' caller waits and can receive faults.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM02600DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02600DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM02600DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This must still be called after BeginSvc_R_Delete, because it is where completion and
        ''' any fault become visible.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
