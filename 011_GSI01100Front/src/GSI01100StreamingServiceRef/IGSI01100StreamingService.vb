' Service contract for three operations that take no parameters and return a raw WCF Message, so
' the caller reads or deserializes the reply body itself. Each operation has a blocking form with
' an R_ServiceExceptions fault contract and a Begin/End pair with the same actions. The client
' class implements all of them by forwarding to its channel.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace GSI01100StreamingServiceRef

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSI01100StreamingServiceRef.IGSI01100StreamingService")> _
    Public Interface IGSI01100StreamingService

        ''' <summary>
        ''' Action and ReplyAction are the bare operation name rather than a URI, so the service
        ''' must dispatch on exactly this string. The fault action still uses a URI.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getLogByReference", ReplyAction:="getLogByReference"), _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSI01100StreamingService/getLogByReferenceR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
        Function getLogByReference() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Sharing the Action with getLogByReference makes this the asynchronous form of the same
        ''' operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getLogByReference", ReplyAction:="getLogByReference")> _
        Function BegingetLogByReference(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Paired with BegingetLogByReference by name; it returns the reply or rethrows the call's
        ''' failure.
        ''' </summary>
        Function EndgetLogByReference(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Uses the same bare-name action scheme as getLogByReference.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getLogByModule", ReplyAction:="getLogByModule"), _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSI01100StreamingService/getLogByModuleR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
        Function getLogByModule() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getLogByModule", ReplyAction:="getLogByModule")> _
        Function BegingetLogByModule(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        Function EndgetLogByModule(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Uses the same scheme. The reply is a Message whose body the caller must interpret.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboList", ReplyAction:="getComboList"), _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSI01100StreamingService/getComboListR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
        Function getComboList() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getComboList", ReplyAction:="getComboList")> _
        Function BegingetComboList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Must receive the IAsyncResult returned by BegingetComboList.
        ''' </summary>
        Function EndgetComboList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

    End Interface
  
End Namespace
