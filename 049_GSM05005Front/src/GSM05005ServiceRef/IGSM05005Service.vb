Option Strict On
Option Explicit On

Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports GSM05005Common
Imports GSM05005Common.GSM05005DTO

Namespace GSM05005ServiceRef
    
    ''' <summary>
    ''' The configuration name must match the contract name on the client endpoint in the
    ''' application config, or the proxy cannot find its endpoint.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM05005ServiceRef.IGSM05005Service"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface IGSM05005Service
        
        ''' <summary>
        ''' The synchronous call and its Begin/End pair use the same Action, so WCF treats them as
        ''' one operation. Change the Action on both together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_GetRecordR_ServiceExcepti"& _ 
            "onsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM05005DTO) As GSM05005DTO
        
        ''' <summary>
        ''' Begin half of the record fetch: it returns an IAsyncResult at once and the DTO arrives
        ''' later through EndSvc_R_GetRecord. The callback and asyncState are kept on the client and
        ''' are not sent to the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM05005DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End methods take no attribute. WCF pairs each one with its Begin method by name, and it
        ''' must receive the IAsyncResult that Begin returned.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM05005DTO
        
        ''' <summary>
        ''' Save sends the DTO together with an eCRUDMode value, so one operation handles each mode
        ''' that enum defines, and it returns a DTO from the reply. A service error arrives as a
        ''' fault carrying R_ServiceExceptions, which the client sees as a FaultException(Of
        ''' R_ServiceExceptions).
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_SaveR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSM05005DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM05005DTO
        
        ''' <summary>
        ''' The Begin parameters repeat the synchronous ones in the same order, followed by callback
        ''' and asyncState. WCF recognizes the async pattern only when those two come last, so any
        ''' new contract parameter goes before them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM05005DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the DTO from the Save reply. This is also the point where a failed asynchronous
        ''' save throws, so callers must call it even if they ignore the result.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM05005DTO
        
        ''' <summary>
        ''' Delete returns nothing, but it is not marked IsOneWay, so the client still waits for a
        ''' reply message and a declared fault can reach the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_DeleteR_ServiceExceptio"& _ 
            "nsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM05005DTO)
        
        ''' <summary>
        ''' Shares the Action of Svc_R_Delete, so it maps to the same service operation rather than
        ''' a separate one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM05005DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM05005DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Although it returns no value, this call finishes the asynchronous delete and is where a
        ''' failed delete shows up as an exception.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
