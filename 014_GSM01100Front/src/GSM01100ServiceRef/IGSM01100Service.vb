Option Strict On
Option Explicit On


Namespace GSM01100ServiceRef
    
    ''' <summary>
    ''' This contract covers reading, saving and deleting one GSM01100DTO record. Its Action URIs
    ''' use the server's base contract name, not this interface name, so renaming the interface
    ''' leaves the wire format unchanged. Changing any Action string breaks dispatch.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01100ServiceRef.IGSM01100Service")>  _
    Public Interface IGSM01100Service
        
        ''' <summary>
        ''' Synchronous read, which blocks until the reply arrives. The entity goes out and a fresh
        ''' GSM01100DTO comes back. If the server raises R_ServiceExceptions, it arrives as a typed
        ''' fault under this fault Action. The fault Action is the operation Action with the detail
        ''' type name and "Fault" joined on.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_GetRecordR_Servic"& _ 
            "eExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_GetRecordResponse")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM01100DTO) As GSM01100DTO
        
        ''' <summary>
        ''' Shares Action and ReplyAction with Svc_R_GetRecord and pairs with EndSvc_R_GetRecord by
        ''' name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This has no attribute because WCF finds it by its name and its Begin partner. Pass it
        ''' the IAsyncResult that BeginSvc_R_GetRecord returned. The record, or any fault from the
        ''' call, surfaces here.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01100DTO
        
        ''' <summary>
        ''' This one Save operation covers more than one kind of write. The eCRUDMode value travels
        ''' as a second message part beside the entity, so the server can tell the modes apart.
        ''' Parameter order and names are part of the message, so keep them in step with the server.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_SaveR_ServiceE"& _ 
            "xceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_SaveResponse")>  _
        Function Svc_R_Save(ByVal poEntity As GSM01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM01100DTO
        
        ''' <summary>
        ''' The wire parameters match Svc_R_Save in the same order. The callback and asyncState stay
        ''' local and are never sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the entity as the server sends it back after saving.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01100DTO
        
        ''' <summary>
        ''' Returns no value, yet the call is not one-way. The caller still waits for the empty
        ''' DeleteResponse, so a server fault can still reach it.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_DeleteR_Service"& _ 
            "ExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_DeleteResponse")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM01100DTO)
        
        ''' <summary>
        ''' Returns an IAsyncResult even though the delete itself yields nothing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Calling this is still needed. Without it the call never completes, and any delete fault
        ''' goes unseen.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
