' Declares the client-side WCF contract for reading, saving and deleting a GSM00510DTO record on a
' remote service. Each operation appears twice: as a blocking call, and as a Begin/End pair under
' the asynchronous pattern that reuses the same Action and ReplyAction, so both forms exchange the
' same messages and a caller picks one style. A Begin call returns an IAsyncResult that must later
' be passed to the matching End method to get the result or the raised fault.
Option Strict On
Option Explicit On


Namespace GSM00510ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is what client endpoint configuration matches against, so renaming it
    ''' means updating those entries as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM00510ServiceRef.IGSM00510Service")>  _
    Public Interface IGSM00510Service
        
        ''' <summary>
        ''' Returns the DTO filled in by the service, and server-side errors arrive as a fault
        ''' carrying R_ServiceExceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM00510DTO) As GSM00510DTO
        
        ''' <summary>
        ''' Starts the same exchange without blocking: callback runs on completion, and asyncState
        ''' is carried back through the returned IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM00510DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginSvc_R_GetRecord and waits for the reply if needed, then
        ''' returns the record or throws what the call raised.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM00510DTO
        
        ''' <summary>
        ''' poCRUDMode tells the service which kind of write the entity is for, and the returned DTO
        ''' is the record as the service sends it back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSM00510DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode) As GSM00510DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM00510DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM00510DTO
        
        ''' <summary>
        ''' Has no reply payload, so success shows only as the absence of a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM00510DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00510DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM00510DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Still has to be called although it returns nothing, since a fault from the delete
        ''' surfaces here.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
