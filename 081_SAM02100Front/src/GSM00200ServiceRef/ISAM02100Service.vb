Namespace GSM00200ServiceRef
    
    ''' <summary>
    ''' ConfigurationName must match the contract named on the client endpoint in the application
    ''' config, or the proxy cannot find its endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM00200ServiceRef.ISAM02100Service")>  _
    Public Interface ISAM02100Service
        
        ''' <summary>
        ''' These record actions use the R_IServicebaseOf_SAM02100DTO name rather than
        ''' ISAM02100Service. They must match the server's action URIs exactly or the call is not
        ''' dispatched. Server faults arrive as FaultException(Of R_ServiceExceptions).
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM02100DTO) As SAM02100DTO
        
        ''' <summary>
        ''' The Begin/End pair repeats the synchronous Action and ReplyAction, so WCF treats both
        ''' forms as one operation. Change them together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' WCF pairs this with BeginSvc_R_GetRecord by name, so both must keep the same suffix
        ''' after Begin and End.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02100DTO
        
        ''' <summary>
        ''' Save shares the R_IServicebaseOf_SAM02100DTO action prefix with the other record calls
        ''' and sends both the entity and an eCRUDMode value. The caller gets back whatever DTO the
        ''' server returns, so it should use that return value rather than its own poEntity.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM02100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02100DTO
        
        ''' <summary>
        ''' Begin methods take the operation's own parameters first, in the same order as
        ''' Svc_R_Save, then the callback and asyncState. Renaming poEntity or poCRUDMode changes
        ''' the message part names, so they must stay the same across the sync and async forms.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM02100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This must be passed the IAsyncResult returned by BeginSvc_R_Save. This is where the
        ''' saved DTO or an R_ServiceExceptions fault comes back to the caller.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02100DTO
        
        ''' <summary>
        ''' Delete returns nothing, but it declares a ReplyAction and is not one-way. The caller
        ''' therefore still waits for a reply and can receive an R_ServiceExceptions fault when the
        ''' server rejects the delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM02100DTO)
        
        ''' <summary>
        ''' This keeps the delete's Action and ReplyAction so WCF treats it as the same operation as
        ''' Svc_R_Delete.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM02100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Although it returns nothing, this End call is where a delete fault or a communication
        ''' failure is raised. Skipping it leaves an error from the delete unseen.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Unlike the record calls, saveData's actions use the ISAM02100Service prefix, so the
        ''' server must expose it under that contract name. It carries an R_EmailEngineCommandPar as
        ''' well as the DTO, and both are sent as separate message parts named poData and poParam.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM02100Service/saveData", ReplyAction:="http://tempuri.org/ISAM02100Service/saveDataResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02100Service/saveDataR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub saveData(ByVal poData As R_Common.R_EmailEngineCommandPar, ByVal poParam As SAM02100DTO)
        
        ''' <summary>
        ''' The Action and ReplyAction must stay identical to saveData's, or the async form becomes
        ''' a different operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM02100Service/saveData", ReplyAction:="http://tempuri.org/ISAM02100Service/saveDataResponse")>  _
        Function BeginsaveData(ByVal poData As R_Common.R_EmailEngineCommandPar, ByVal poParam As SAM02100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Like EndSvc_R_Delete, this returns nothing but raises any fault from saveData, so
        ''' callers should still call it to learn whether the save failed.
        ''' </summary>
        Sub EndsaveData(ByVal result As System.IAsyncResult)
    End Interface
    
End Namespace
