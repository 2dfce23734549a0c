' Declares the client-side WCF contract the front end uses to call the BPR00100 service: read,
' save and delete a BPR00100DTO record, plus two email lookups. Each operation appears twice: as a
' blocking call, and as a Begin/End pair that uses the same Action, so both forms send the same
' message. A call started with Begin must be finished by passing its IAsyncResult to the matching
' End method, which returns the reply or rethrows the failure. Server errors are declared as
' R_ServiceExceptions faults on the blocking form of each operation.
Option Strict On
Option Explicit On


Namespace BPR00100ServiceRef
    
    ''' <summary>
    ''' ConfigurationName, not the .NET interface name, is the key a client endpoint entry in
    ''' configuration must name. Renaming the interface leaves configuration alone, but editing this
    ''' string needs the matching configuration change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPR00100ServiceRef.IBPR00100Service")>  _
    Public Interface IBPR00100Service
        
        ''' <summary>
        ''' The record operations build their Actions on the contract name
        ''' R_IServicebaseOf_BPR00100DTO, not IBPR00100Service, so they must equal what the server
        ''' publishes or it will not dispatch the message. The FaultContract lets a server error
        ''' arrive as a FaultException typed with R_ServiceExceptions rather than an untyped fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_GetRecordR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPR00100DTO) As BPR00100DTO
        
        ''' <summary>
        ''' AsyncPattern makes this method and EndSvc_R_GetRecord one operation with
        ''' Svc_R_GetRecord. The callback runs on completion, and asyncState comes back through the
        ''' IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPR00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' If called before the reply arrives, this blocks until it does, and it throws any fault
        ''' the call produced.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPR00100DTO
        
        ''' <summary>
        ''' poCRUDMode travels with the entity so that one operation covers every save mode. The
        ''' returned DTO is the server's reply, not the object that was sent.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_SaveResponse")>  _
        Function Svc_R_Save(ByVal poEntity As BPR00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPR00100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPR00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPR00100DTO
        
        ''' <summary>
        ''' Delete returns nothing but still declares a ReplyAction, so it is request-reply: the
        ''' caller waits, and a failure still surfaces as R_ServiceExceptions. The fault Action's
        ''' "Faul" &amp; "t" halves are constants joined into one string.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_DeleteR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_DeleteResponse")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPR00100DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPR00100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPR00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns no value; it only completes the call and raises any fault.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The email operations take their Actions under IBPR00100Service, unlike the record
        ''' operations above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPR00100Service/getEmailIdAndFormat", ReplyAction:="http://tempuri.org/IBPR00100Service/getEmailIdAndFormatResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100Service/getEmailIdAndFormatR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getEmailIdAndFormat(ByVal poParam As BPR00100DTO) As BPR00100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPR00100Service/getEmailIdAndFormat", ReplyAction:="http://tempuri.org/IBPR00100Service/getEmailIdAndFormatResponse")>  _
        Function BegingetEmailIdAndFormat(ByVal poParam As BPR00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetEmailIdAndFormat(ByVal result As System.IAsyncResult) As BPR00100DTO
        
        ''' <summary>
        ''' Unlike getEmailIdAndFormat, this sends a plain String as the request, yet it still
        ''' returns its answer in a BPR00100DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPR00100Service/getEmailFormat", ReplyAction:="http://tempuri.org/IBPR00100Service/getEmailFormatResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100Service/getEmailFormatR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getEmailFormat(ByVal poParam As String) As BPR00100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPR00100Service/getEmailFormat", ReplyAction:="http://tempuri.org/IBPR00100Service/getEmailFormatResponse")>  _
        Function BegingetEmailFormat(ByVal poParam As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetEmailFormat(ByVal result As System.IAsyncResult) As BPR00100DTO
    End Interface
End Namespace
