' Declares the client contract for a GST0220 service that pairs record operations on GST0220DTO
' with two parameterless list queries. One returns GST0220DTO entries and the other returns
' GST0220UserDTO entries. Each operation has a blocking form and a Begin/End pair that share one
' SOAP action. Record actions are named under the generic base contract and list actions under
' this interface's name, and both must match the server. Declared R_ServiceExceptions faults
' surface as typed fault exceptions.
Option Strict On
Option Explicit On


Namespace GST0220ServiceRef
    
    ''' <summary>
    ''' This ConfigurationName must appear as the contract attribute of the client endpoint a
    ''' configuration-built proxy uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GST0220ServiceRef.IGST0220Service")>  _
    Public Interface IGST0220Service
        
        ''' <summary>
        ''' The fault action is a single constant joined with &amp; across lines, and it must match
        ''' the server's fault action text.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_GetRecordR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GST0220DTO) As GST0220DTO
        
        ''' <summary>
        ''' Returns at once. The caller later hands the IAsyncResult to EndSvc_R_GetRecord.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GST0220DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Waits for the matching Begin call if needed, then returns the deserialized record or
        ''' rethrows its error.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GST0220DTO
        
        ''' <summary>
        ''' The eCRUDMode value is sent with the entity, so one operation handles every save mode,
        ''' and a separate DTO comes back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GST0220DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GST0220DTO
        
        ''' <summary>
        ''' Shares the Svc_R_Save action, so WCF sends the same message as the blocking save.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GST0220DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the DTO from the matching Begin call, or the exception the save raised.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GST0220DTO
        
        ''' <summary>
        ''' Delete returns nothing, so its success is known only from the absence of an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_DeleteR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GST0220DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GST0220DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Still has to be called after BeginSvc_R_Delete, because this is where any delete error
        ''' is thrown.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Takes no arguments, so the content of the returned GST0220DTO list is decided on the
        ''' server alone.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST0220Service/svcGetUserExceptionList", ReplyAction:="http://tempuri.org/IGST0220Service/svcGetUserExceptionListResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGST0220Service/svcGetUserExceptionListR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function svcGetUserExceptionList() As System.Collections.Generic.List(Of GST0220DTO)
        
        ''' <summary>
        ''' Uses the same action as svcGetUserExceptionList, so this Begin/End pair reaches the same
        ''' server operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST0220Service/svcGetUserExceptionList", ReplyAction:="http://tempuri.org/IGST0220Service/svcGetUserExceptionListResponse")>  _
        Function BeginsvcGetUserExceptionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the list when the call completes, or rethrows the fault or transport error it
        ''' met.
        ''' </summary>
        Function EndsvcGetUserExceptionList(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GST0220DTO)
        
        ''' <summary>
        ''' The reply is typed as GST0220UserDTO, a different shape from the record DTO, so its
        ''' entries cannot be fed to the record operations as they are.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST0220Service/svcGetUserList", ReplyAction:="http://tempuri.org/IGST0220Service/svcGetUserListResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGST0220Service/svcGetUserListR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function svcGetUserList() As System.Collections.Generic.List(Of GST0220UserDTO)
        
        ''' <summary>
        ''' Starts svcGetUserList without blocking. The IAsyncResult must later go to
        ''' EndsvcGetUserList.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST0220Service/svcGetUserList", ReplyAction:="http://tempuri.org/IGST0220Service/svcGetUserListResponse")>  _
        Function BeginsvcGetUserList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks until the user list arrives, then returns it, or throws the call's error.
        ''' </summary>
        Function EndsvcGetUserList(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GST0220UserDTO)
    End Interface
End Namespace
