' Declares the client-side WCF contract for the platform record service, which gets, saves and
' deletes a PlatformDTO. Each of the three operations appears as a blocking member and as a
' Begin/End pair. A caller uses either the blocking member, or calls Begin and then End with the
' IAsyncResult that Begin returned. Both forms send the same Action, so the service sees a single
' operation either way. Failures arrive as R_ServiceExceptions faults, which are declared on the
' blocking members.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports R_Common

Namespace SAM01000PlatformServiceRef
    
    ''' <summary>
    ''' A client endpoint in the application configuration must name this ConfigurationName as its
    ''' contract, or a channel built for the interface cannot find its endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01000PlatformServiceRef.ISAM01000PlatformService")>  _
    Public Interface ISAM01000PlatformService
        
        ''' <summary>
        ''' Returns a new PlatformDTO deserialized from the reply, and poEntity itself is not
        ''' updated, so callers must keep the returned object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_GetRecordR_ServiceExceptio"& _ 
            "nsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As PlatformDTO) As PlatformDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As PlatformDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As PlatformDTO
        
        ''' <summary>
        ''' poCRUDMode tells the service which kind of save to perform. The result is the record as
        ''' the service returns it after saving.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_SaveR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As PlatformDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As PlatformDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As PlatformDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginSvc_R_Save, blocks until the reply arrives, and
        ''' rethrows any fault the save raised.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As PlatformDTO
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_DeleteR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As PlatformDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As PlatformDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Has no result, but it still has to be called to finish the delete and surface any fault.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
