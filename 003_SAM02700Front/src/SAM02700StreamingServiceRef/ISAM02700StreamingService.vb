' Declares the WCF client contract for a service whose single GetData operation returns a raw
' Message, available both synchronously and as a Begin/End asynchronous pair.
Option Strict On
Option Explicit On

Imports System
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace SAM02700StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM02700StreamingServiceRef.ISAM02700StreamingService")>  _
    Public Interface ISAM02700StreamingService
        
        ''' <summary>
        ''' Returns the reply as an untyped Message rather than a typed result; server errors arrive
        ''' as an R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetData", ReplyAction:="GetData"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02700StreamingService/GetDataR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetData() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' AsyncPattern pairs this method with EndGetData, and both use the same GetData action as
        ''' the synchronous call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetData", ReplyAction:="GetData")>  _
        Function BeginGetData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginGetData and returns the reply Message.
        ''' </summary>
        Function EndGetData(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
End Namespace
