' Declares the client-side WCF contract for reading, saving and deleting a single BPM00200DTO
' record on a remote service. Each of the three operations appears as a blocking method and as a
' Begin/End pair. The pair carries the same action and reply action as the blocking method, so WCF
' maps both onto one wire operation and the caller chooses the calling style. A Begin call returns
' an IAsyncResult that must be handed to the matching End call to obtain the reply or the
' exception.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace BPM00200ServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00200ServiceRef.IBPM00200Service")>  _
    Public Interface IBPM00200Service
        
        ''' <summary>
        ''' Server failures declared as R_ServiceExceptions faults arrive as typed faults rather
        ''' than as generic communication errors; the fault contract is declared on the blocking
        ''' method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_GetRecordR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPM00200DTO) As BPM00200DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00200DTO
        
        ''' <summary>
        ''' The CRUD mode travels with the entity, so one operation serves more than one kind of
        ''' write; the returned DTO is the record as the service sends it back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_SaveR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPM00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00200DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPM00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00200DTO
        
        ''' <summary>
        ''' Delete returns no value but is still request-reply: it has a reply action and is not
        ''' one-way, so the caller waits for completion and can receive the declared fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_DeleteR_ServiceExceptions"& _ 
            "Fault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPM00200DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00200DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPM00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
