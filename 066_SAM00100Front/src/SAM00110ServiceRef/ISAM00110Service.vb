' Declares the service contract a client uses to fetch, save and delete one SAM00110DTO record on
' a remote WCF service. Each of the three operations has a blocking form and a Begin/End pair
' marked AsyncPattern that carries the same Action, so both forms reach one server operation.
' Every Begin call must be followed by the matching End call with the IAsyncResult it returned.
' End then yields the result or rethrows the call's failure. Save also sends an R_Common.eCRUDMode
' value with the entity, and Delete returns nothing.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Runtime.Serialization


Namespace SAM00110ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name that a client endpoint in configuration must carry.
    ''' If the two differ, a client built from an endpoint configuration name cannot find its
    ''' endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM00110ServiceRef.ISAM00110Service")>  _
    Public Interface ISAM00110Service
        
        ''' <summary>
        ''' Action and ReplyAction must equal the server's values exactly, or the request is not
        ''' dispatched or the reply is not accepted. The FaultContract lets a server fault carrying
        ''' R_ServiceExceptions arrive as a typed FaultException(Of R_ServiceExceptions) rather than
        ''' as a general communication error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM00110DTO) As SAM00110DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM00110DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM00110DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM00110DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM00110DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM00110DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM00110DTO)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00110DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM00110DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
