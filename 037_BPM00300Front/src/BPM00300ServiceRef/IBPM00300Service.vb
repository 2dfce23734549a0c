' Declares the client-side service contract for reading, saving and deleting a single BPM00300DTO
' record over WCF. Each operation exists twice: as a blocking method, and as a Begin/End pair with
' the same Action and ReplyAction, so both forms send identical messages. A caller using the pair
' must pass the IAsyncResult returned by Begin into the matching End to get the reply or the
' error. The blocking forms declare R_ServiceExceptions as the fault detail, so service errors of
' that type reach the caller as typed FaultExceptions rather than plain communication failures.
Namespace BPM00300ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name that endpoint entries in the client configuration
    ''' must use; renaming it breaks endpoint lookup by configuration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00300ServiceRef.IBPM00300Service")>  _
    Public Interface IBPM00300Service
        
        ''' <summary>
        ''' Sends one entity and receives one entity back from the service. If the service fails
        ''' with R_ServiceExceptions, WCF raises a FaultException carrying that detail instead of
        ''' returning a value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_GetRecordR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPM00300DTO) As BPM00300DTO
        
        ''' <summary>
        ''' The asyncState passed here comes back as the AsyncState of the returned IAsyncResult,
        ''' and callback runs once the reply arrives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Has no attribute of its own because WCF pairs it with BeginSvc_R_GetRecord by name.
        ''' Errors from the call surface here, not in Begin.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00300DTO
        
        ''' <summary>
        ''' The CRUD mode travels as a separate message part next to the entity, so the service can
        ''' tell an add from an edit of the same data. The entity it returns can differ from the one
        ''' sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_SaveR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPM00300DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00300DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPM00300DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00300DTO
        
        ''' <summary>
        ''' Returns no value but is still request-reply because ReplyAction is set. The caller
        ''' therefore blocks until the service finishes, and a declared fault still reaches it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_DeleteR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPM00300DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00300DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPM00300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Ends the asynchronous delete. Faults from the service are thrown here, even though there
        ''' is no result.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
