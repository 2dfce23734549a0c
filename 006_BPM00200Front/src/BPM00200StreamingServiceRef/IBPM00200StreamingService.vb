' Declares a WCF contract whose four read operations take no arguments and return a raw Message
' instead of a typed DTO, so the caller reads the message body itself. Each operation has a
' blocking form and a Begin/End pair sharing the same action and reply action, which WCF treats as
' one operation. The IAsyncResult from a Begin call must go to the matching End call. The blocking
' forms declare an R_ServiceExceptions fault so server errors can arrive typed. A Message can be
' read only once, so whoever receives it must consume its body in a single pass.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace BPM00200StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00200StreamingServiceRef.IBPM00200StreamingService")>  _
    Public Interface IBPM00200StreamingService
        
        ''' <summary>
        ''' The action and reply action are the same bare operation name, not a URI, and the service
        ''' side must use the same strings for messages to be dispatched to this operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetTenantList", ReplyAction:="GetTenantList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00200StreamingService/GetTenantListR_ServiceExcep"& _ 
            "tionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetTenantList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The request carries no parameters, only the action, so everything in the reply is
        ''' decided by the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetTenantList", ReplyAction:="GetTenantList")>  _
        Function BeginGetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End returns the same raw Message the blocking form would, and rethrows any failure from
        ''' the call.
        ''' </summary>
        Function EndGetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="GetTenantPropertyList", ReplyAction:="GetTenantPropertyList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00200StreamingService/GetTenantPropertyListR_Servic"& _ 
            "eExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetTenantPropertyList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetTenantPropertyList", ReplyAction:="GetTenantPropertyList")>  _
        Function BeginGetTenantPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetTenantPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="GetTenantDocList", ReplyAction:="GetTenantDocList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00200StreamingService/GetTenantDocListR_ServiceE"& _ 
            "xceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetTenantDocList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetTenantDocList", ReplyAction:="GetTenantDocList")>  _
        Function BeginGetTenantDocList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetTenantDocList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00200StreamingService/GetCmbPropertyR_ServiceExce"& _ 
            "ptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbProperty() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>  _
        Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
    End Interface
    
End Namespace
