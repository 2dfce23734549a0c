' Declares the client-side WCF contract for a SAM01400 record service. It can fetch, save and
' delete a SAM01400DTO and run a parameterless CheckCompany query that returns an Integer. Each
' operation has a blocking method and a Begin/End pair; both forms share one SOAP action, so they
' reach the same server operation. A declared R_ServiceExceptions fault from the server reaches
' the caller as a typed FaultException.
Option Strict On
Option Explicit On


Namespace GST0100ServiceRef
    
    ''' <summary>
    ''' ConfigurationName must equal the contract attribute of an endpoint element in the client
    ''' configuration, because a proxy built from configuration finds its binding and address
    ''' through this string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GST0100ServiceRef.ISAM01400Service")>  _
    Public Interface ISAM01400Service
        
        ''' <summary>
        ''' The action uses the generic base contract's name rather than this interface's, and it
        ''' must match the server exactly. The returned DTO is a new deserialized object, not the
        ''' instance passed in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM01400DTO) As SAM01400DTO
        
        ''' <summary>
        ''' WCF pairs this Begin method with EndSvc_R_GetRecord through the shared action, so the
        ''' End method needs no attribute of its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must receive the IAsyncResult from the matching Begin call. It waits if the call is
        ''' still running, then returns the record or rethrows the fault or transport error.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01400DTO
        
        ''' <summary>
        ''' The CRUD mode travels with the entity, so one operation covers every save mode. The
        ''' reply comes back as a separate DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM01400DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01400DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM01400DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01400DTO
        
        ''' <summary>
        ''' Nothing is returned, so a failed delete shows up only as an exception, such as the
        ''' declared R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM01400DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM01400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must still be called after BeginSvc_R_Delete, since this is where an error raised by the
        ''' delete is thrown.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Its action uses this interface's own name, unlike the three record operations, so a
        ''' server rename of either contract breaks a different set of calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01400Service/CheckCompany", ReplyAction:="http://tempuri.org/ISAM01400Service/CheckCompanyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01400Service/CheckCompanyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckCompany() As Integer
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01400Service/CheckCompany", ReplyAction:="http://tempuri.org/ISAM01400Service/CheckCompanyResponse")>  _
        Function BeginCheckCompany(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes BeginCheckCompany and yields the Integer or the exception the call produced.
        ''' </summary>
        Function EndCheckCompany(ByVal result As System.IAsyncResult) As Integer
    End Interface
End Namespace
