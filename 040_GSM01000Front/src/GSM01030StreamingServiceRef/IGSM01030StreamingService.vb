' Declares a client contract with one operation, getTransParam, that takes no arguments and
' returns the raw WCF Message instead of a DTO. The caller reads and deserializes the body itself
' and can read it only once.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace GSM01030StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01030StreamingServiceRef.IGSM01030StreamingService")>  _
    Public Interface IGSM01030StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the bare word getTransParam rather than a URI, and the server
        ''' must use the same string for the request to dispatch.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTransParam", ReplyAction:="getTransParam"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01030StreamingService/getTransParamR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTransParam() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTransParam", ReplyAction:="getTransParam")>  _
        Function BegingetTransParam(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetTransParam(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
End Namespace
