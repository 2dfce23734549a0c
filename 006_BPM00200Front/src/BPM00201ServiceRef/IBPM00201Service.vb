' Declares the WCF contract that BPM00201ServiceClient implements for getting, saving and deleting
' one BPM00201DTO record. Every operation exists both as a blocking method and as a Begin/End pair
' with identical action and reply action. WCF therefore treats the pair and the blocking method as
' one wire operation, and the client may use either. Each End method must receive the IAsyncResult
' its Begin returned; it yields the reply or rethrows the failure.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace BPM00201ServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00201ServiceRef.IBPM00201Service")>  _
    Public Interface IBPM00201Service
        
        ''' <summary>
        ''' The R_ServiceExceptions fault contract sits on the blocking method, letting service
        ''' errors reach the caller as typed faults.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_GetRecordR_ServiceExce"& _ 
            "ptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_GetRecordResponse")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPM00201DTO) As BPM00201DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00201DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00201DTO
        
        ''' <summary>
        ''' Save carries an eCRUDMode with the entity and returns the DTO the service replies with.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_SaveR_ServiceExceptions"& _ 
            "Fault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_SaveResponse")>  _
        Function Svc_R_Save(ByVal poEntity As BPM00201DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00201DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPM00201DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00201DTO
        
        ''' <summary>
        ''' Delete is request-reply despite returning nothing: it has a reply action and is not
        ''' marked one-way, so callers wait for the service and can receive its fault.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_DeleteR_ServiceExceptio"& _ 
            "nsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_DeleteResponse")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPM00201DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00201DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPM00201DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End for Delete returns nothing but must still be called to complete the exchange and
        ''' observe any error.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
