' Declares the client-side contract for a record service that reads, saves and deletes a single
' SAM02300DTO. Each operation appears twice: once as a blocking call, and once as a Begin/End pair
' that uses the same request and reply actions, so both forms send the same message. A caller
' using the pair must hand the IAsyncResult from Begin to the matching End, which returns the
' result or raises the failure. The blocking forms declare R_ServiceExceptions as a fault
' contract, so a reported service failure arrives as a fault typed with that detail.
Option Strict On
Option Explicit On


Namespace SAM02300ServiceRef
    
    ''' <summary>
    ''' The client endpoint configuration refers to this contract by this ConfigurationName, so
    ''' renaming it breaks configuration-based endpoint lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM02300ServiceRef.ISAM02300Service")>  _
    Public Interface ISAM02300Service
        
        ''' <summary>
        ''' Sends a DTO and gets a DTO back; a failure the service reports as R_ServiceExceptions
        ''' reaches the caller as a typed fault rather than a generic one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_GetRecordR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM02300DTO) As SAM02300DTO
        
        ''' <summary>
        ''' WCF pairs this Begin method with the End method of the same name, and the End method
        ''' carries no attribute of its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02300DTO
        
        ''' <summary>
        ''' The CRUD mode travels with the entity, so one operation handles every mode eCRUDMode
        ''' defines; the service's version of the saved entity is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM02300DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02300DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM02300DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02300DTO
        
        ''' <summary>
        ''' Returns nothing but still has a reply action, so the call waits for the reply and can
        ''' still receive a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_DeleteR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM02300DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02300DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM02300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must still be called after the begin call completes, because any fault from the delete
        ''' only surfaces here.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
