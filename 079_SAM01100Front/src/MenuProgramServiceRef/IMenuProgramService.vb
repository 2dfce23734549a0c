Option Strict On
Option Explicit On

Imports System.Runtime.Serialization
Imports R_Common

Namespace MenuProgramServiceRef
   
    ''' <summary>
    ''' ConfigurationName must match the contract value of the client endpoint in the configuration
    ''' file, or no endpoint is found. Action strings must match the service exactly; a mismatch
    ''' makes the service reject the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="MenuProgramServiceRef.IMenuProgramService")>  _
    Public Interface IMenuProgramService
        
        ''' <summary>
        ''' The Svc_R_ operations use the action namespace of the generic base service contract,
        ''' while saveButtonAccess and saveGeneralAccess use this interface's own. Both kinds are
        ''' dispatched by the same endpoint.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM01100MenuProgramDTO) As SAM01100MenuProgramDTO
        
        ''' <summary>
        ''' AsyncPattern with the same Action makes WCF treat this Begin/End pair and the blocking
        ''' call as one operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01100MenuProgramDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EndSvc_R_GetRecord has no OperationContract attribute of its own, because WCF pairs it
        ''' with BeginSvc_R_GetRecord through the Begin/End name prefix. It must receive the
        ''' IAsyncResult that the Begin call returned. It returns the record, or throws the fault
        ''' that the call produced.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01100MenuProgramDTO
        
        ''' <summary>
        ''' The record is saved in the mode that the caller passes in poCRUDMode. The method returns
        ''' a DTO rather than nothing, so the caller gets back the record as the service sends it
        ''' after saving. The FaultContract lets a service-side R_ServiceExceptions arrive as a
        ''' typed FaultException instead of a generic fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM01100MenuProgramDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01100MenuProgramDTO
        
        ''' <summary>
        ''' The Begin signature must repeat the synchronous parameters in the same order, poEntity
        ''' and then poCRUDMode, before callback and asyncState. WCF will not match the pair
        ''' otherwise.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM01100MenuProgramDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EndSvc_R_Save returns the same type as Svc_R_Save, since the pair must agree on the
        ''' result.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01100MenuProgramDTO
        
        ''' <summary>
        ''' Although this is a Sub, it declares a ReplyAction and is not marked one-way. The client
        ''' therefore waits for the reply and can still receive an R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM01100MenuProgramDTO)
        
        ''' <summary>
        ''' This Begin method repeats only the Action and ReplyAction strings from the synchronous
        ''' declaration.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01100MenuProgramDTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM01100MenuProgramDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EndSvc_R_Delete returns nothing, but it still has to be called to finish the call and to
        ''' surface any fault.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The Action uses the operation name exactly as written, lowercase first letter included.
        ''' The wire parameter name is poParam, so renaming the parameter would change the message
        ''' body that the service expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IMenuProgramService/saveButtonAccess", ReplyAction:="http://tempuri.org/IMenuProgramService/saveButtonAccessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IMenuProgramService/saveButtonAccessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub saveButtonAccess(ByVal poParam As SAM01100MenuProgramDTO)
        
        ''' <summary>
        ''' The Begin and End names append the lowercase operation name directly, and that exact
        ''' spelling is what lets WCF pair them with saveButtonAccess.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IMenuProgramService/saveButtonAccess", ReplyAction:="http://tempuri.org/IMenuProgramService/saveButtonAccessResponse")>  _
        Function BeginsaveButtonAccess(ByVal poParam As SAM01100MenuProgramDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Calling EndsaveButtonAccess completes the request-reply exchange that
        ''' BeginsaveButtonAccess started.
        ''' </summary>
        Sub EndsaveButtonAccess(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The parameter name poparam is all lowercase here and poParam is capitalized in
        ''' saveButtonAccess. Each name goes into its own message, so neither should be changed to
        ''' match the other.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IMenuProgramService/saveGeneralAccess", ReplyAction:="http://tempuri.org/IMenuProgramService/saveGeneralAccessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IMenuProgramService/saveGeneralAccessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub saveGeneralAccess(ByVal poparam As SAM01100MenuProgramDTO)
        
        ''' <summary>
        ''' The Begin signature keeps the lowercase name poparam, so it stays consistent with the
        ''' synchronous saveGeneralAccess it pairs with.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IMenuProgramService/saveGeneralAccess", ReplyAction:="http://tempuri.org/IMenuProgramService/saveGeneralAccessResponse")>  _
        Function BeginsaveGeneralAccess(ByVal poparam As SAM01100MenuProgramDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' EndsaveGeneralAccess ends the asynchronous saveGeneralAccess call, and it is where a
        ''' service fault would be thrown to the caller.
        ''' </summary>
        Sub EndsaveGeneralAccess(ByVal result As System.IAsyncResult)
    End Interface
    
End Namespace
