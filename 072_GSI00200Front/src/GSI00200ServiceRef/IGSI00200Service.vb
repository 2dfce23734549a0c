' Declares the service contract a client proxy uses to read, save and delete one GSI00200DTO
' record through a remote service. Each of the three operations appears once as a blocking call
' and once as a Begin/End pair. Each pair carries the same Action and ReplyAction as its blocking
' form, so both forms reach the same remote operation. A Begin call is finished by passing its
' IAsyncResult to the matching End method, which returns the result or throws what the call
' raised.
Option Strict On
Option Explicit On


Namespace GSI00200ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name an endpoint entry in the client configuration must
    ''' use for this interface to be bound to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSI00200ServiceRef.IGSI00200Service")>  _
    Public Interface IGSI00200Service
        
        ''' <summary>
        ''' Sends the DTO as a key and returns the record the service fills in; a service-side
        ''' failure arrives as a fault carrying R_ServiceExceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_GetRecordR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSI00200DTO) As GSI00200DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSI00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSI00200DTO
        
        ''' <summary>
        ''' The poCRUDMode value tells the service which kind of save to perform, and the returned
        ''' DTO is the record as the service left it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_SaveR_ServiceExceptionsFault",  _
                Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSI00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSI00200DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSI00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSI00200DTO
        
        ''' <summary>
        ''' Has no return value, so success is known only by the call returning without a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_DeleteR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSI00200DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI00200DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSI00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns nothing, matching the blocking form, but must still be called to complete the
        ''' request and surface any error.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
