' Declares the client contract for a GST0200 record service that has only the three record
' operations. Each comes in a blocking form and a Begin/End asynchronous form that share one SOAP
' action. Calls send a GST0200DTO and get a separately deserialized DTO back. A declared
' R_ServiceExceptions fault reaches the caller as a typed fault exception.
Option Strict On
Option Explicit On


Namespace GST0200ServiceRef
    
    ''' <summary>
    ''' A proxy built from configuration uses the client endpoint whose contract attribute holds
    ''' this ConfigurationName.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GST0200ServiceRef.IGST0200Service")>  _
    Public Interface IGST0200Service
        
        ''' <summary>
        ''' The fault action is split across lines with the &amp; operator but is one constant
        ''' string, and it must match the fault action the server sends.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_GetRecordR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GST0200DTO) As GST0200DTO
        
        ''' <summary>
        ''' Returns at once. The caller must later pass the IAsyncResult to EndSvc_R_GetRecord to
        ''' obtain the record or its error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GST0200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks until the GetRecord call started by the matching Begin has finished.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GST0200DTO
        
        ''' <summary>
        ''' The eCRUDMode value is sent alongside the entity, so the same operation serves every
        ''' save mode.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GST0200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GST0200DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GST0200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GST0200DTO
        
        ''' <summary>
        ''' Delete has no result, so success is known only from the call returning without an
        ''' exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_DeleteR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GST0200DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GST0200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns nothing but still has to be called, since this is where any error from the
        ''' delete is thrown.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
