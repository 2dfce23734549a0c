' Declares the client-side WCF contract for a remote service that reads, saves and deletes
' UserMenuDTO records. Each operation appears twice: as a synchronous method and as a Begin/End
' pair in the asynchronous programming model. An asynchronous caller must call Begin first, keep
' the returned IAsyncResult, and pass it to the matching End method to get the result or see the
' failure.
Option Strict On
Option Explicit On

Imports System

Namespace UserMenuServiceRef
''' <summary>
''' ConfigurationName is the key that a client endpoint in configuration uses to find this contract.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="UserMenuServiceRef.IUserMenuService")>  _
Public Interface IUserMenuService
    
    ''' <summary>
    ''' Service failures arrive as a typed fault carrying R_ServiceExceptions rather than as a
    ''' generic fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_GetRecordResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function Svc_R_GetRecord(ByVal poEntity As UserMenuDTO) As UserMenuDTO
    
    ''' <summary>
    ''' Shares the synchronous operation's Action and ReplyAction, so WCF treats this pair as the
    ''' same operation on the wire.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_GetRecordResponse")>  _
    Function BeginSvc_R_GetRecord(ByVal poEntity As UserMenuDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Carries no attribute of its own, because WCF pairs it with BeginSvc_R_GetRecord by name.
    ''' </summary>
    Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As UserMenuDTO
    
    ''' <summary>
    ''' Sends poCRUDMode along with the entity and returns the record that the service sends back.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_SaveResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function Svc_R_Save(ByVal poEntity As UserMenuDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As UserMenuDTO
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_SaveResponse")>  _
    Function BeginSvc_R_Save(ByVal poEntity As UserMenuDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As UserMenuDTO
    
    ''' <summary>
    ''' Returns nothing, so a successful delete shows only as the absence of a fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_DeleteResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Sub Svc_R_Delete(ByVal poEntity As UserMenuDTO)
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_DeleteResponse")>  _
    Function BeginSvc_R_Delete(ByVal poEntity As UserMenuDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Completes the call started by BeginSvc_R_Delete and raises any fault the service returned.
    ''' </summary>
    Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
End Interface
End Namespace
