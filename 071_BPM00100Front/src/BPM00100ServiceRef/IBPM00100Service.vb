' Declares the client-side service contract for the BPM00100DTO record service: get, save and
' delete one record, plus an ActiveInactive call that takes an action string and returns an
' untyped result. Each operation comes in two forms: a blocking call, and a Begin/End pair in the
' .NET asynchronous programming model. Both forms share the same Action, so WCF treats them as one
' wire operation. A caller that starts with Begin must pass the IAsyncResult it returns to the
' matching End, which yields the reply or rethrows any fault.
Option Strict On
Option Explicit On


Namespace BPM00100ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name that a client endpoint in the application
    ''' configuration must name; if the two differ, the channel cannot find its endpoint settings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00100ServiceRef.IBPM00100Service")>  _
    Public Interface IBPM00100Service
        
        ''' <summary>
        ''' The FaultContract lets the server send R_ServiceExceptions as a typed SOAP fault. It
        ''' reaches the caller as FaultException(Of R_ServiceExceptions) instead of a generic
        ''' communication error, and that holds whether the caller uses the blocking form or the
        ''' Begin/End form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_GetRecordR_ServiceExceptionsF" & _
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPM00100DTO) As BPM00100DTO
        
        ''' <summary>
        ''' With AsyncPattern set, this Begin method and the End method that follows form one
        ''' asynchronous operation. WCF matches it to the blocking Svc_R_GetRecord through the
        ''' identical Action and ReplyAction, so the server sees a single operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00100DTO
        
        ''' <summary>
        ''' poCRUDMode travels with the entity so the server can tell which kind of save the caller
        ''' means on the same record shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00100DTO
        
        ''' <summary>
        ''' The method returns nothing, but it is still request-reply: the caller blocks until the
        ''' reply arrives, so a server fault surfaces here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPM00100DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The result is typed Object, so the serializer cannot infer the reply's types from the
        ''' signature alone. The ServiceKnownType list names every type that may appear in the reply
        ''' or its fault, and deserialization fails for any other type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPM00100Service/ActiveInactive", ReplyAction:="http://tempuri.org/IBPM00100Service/ActiveInactiveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00100Service/ActiveInactiveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ServiceExceptions)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(BPM00100DTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_Error)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_Error))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_DTOBase)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_ErrorDetail))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.eCRUDMode)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ErrorDetail))>  _
        Function ActiveInactive(ByVal poParam As BPM00100DTO, ByVal pcAction As String) As Object
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPM00100Service/ActiveInactive", ReplyAction:="http://tempuri.org/IBPM00100Service/ActiveInactiveResponse")>  _
        Function BeginActiveInactive(ByVal poParam As BPM00100DTO, ByVal pcAction As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the same untyped Object as ActiveInactive, so the caller must cast it to one of
        ''' the known types listed above.
        ''' </summary>
        Function EndActiveInactive(ByVal result As System.IAsyncResult) As Object
    End Interface
End Namespace
