' Defines the client-side WCF contract for a user-company service that reads, saves and deletes
' single UserCompanyDTO records. Each operation has a blocking form and a Begin/End pair. The pair
' shares the blocking form's Action and ReplyAction, so both reach the same service operation. A
' caller either blocks on the Svc_ method or starts a Begin call and later passes its IAsyncResult
' to the matching End method.
Namespace UserCompanyServiceRef
    
    ''' <summary>
    ''' A client endpoint in configuration must use this ConfigurationName as its contract name, or
    ''' no channel can be built for this interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="UserCompanyServiceRef.IUserCompanyService")>  _
    Public Interface IUserCompanyService
        
        ''' <summary>
        ''' Sends one DTO and receives one DTO back; a server-side R_ServiceExceptions fault arrives
        ''' as a typed fault rather than a generic one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_GetRecordR_ServiceExceptio"& _ 
            "nsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As UserCompanyDTO) As UserCompanyDTO
        
        ''' <summary>
        ''' AsyncPattern with the same Action and ReplyAction means this is not a separate operation
        ''' on the wire, only a non-blocking way to call Svc_R_GetRecord.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As UserCompanyDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' WCF pairs this End method with its Begin method by name, so it carries no attribute; it
        ''' must receive the IAsyncResult that BeginSvc_R_GetRecord returned.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As UserCompanyDTO
        
        ''' <summary>
        ''' The poCRUDMode argument tells the one save operation which kind of write to perform, and
        ''' the DTO as saved is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_SaveR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As UserCompanyDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As UserCompanyDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As UserCompanyDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As UserCompanyDTO
        
        ''' <summary>
        ''' Delete returns no value, so a failure reaches the caller only as a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_DeleteR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As UserCompanyDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As UserCompanyDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Ends the call started by BeginSvc_R_Delete, and any fault from the operation is raised
        ''' here.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
