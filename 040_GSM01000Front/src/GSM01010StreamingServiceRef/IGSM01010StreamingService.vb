' Defines the WCF contract for the GSM01010 streaming service. Its getDataGridTransNum returns a
' raw Message rather than a typed object, and it comes in the usual blocking and Begin/End forms.
' Whoever receives the Message must read its body directly.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GSM01010StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01010StreamingServiceRef.IGSM01010StreamingService")>  _
    Public Interface IGSM01010StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are both the bare operation name, unlike the prefixed form used
        ''' on Dummy. The operation takes no parameters and returns a Message whose body is not
        ''' deserialized. The caller must read the body itself, and a Message body can be read only
        ''' once.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01010StreamingService/getDataGridTransNumR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="getDataGridTransNum", ReplyAction:="getDataGridTransNum")>  _
        Function getDataGridTransNum() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getDataGridTransNum", ReplyAction:="getDataGridTransNum")>  _
        Function BegingetDataGridTransNum(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetDataGridTransNum(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Dummy carries a list of GSM01010DocNumGridDTO, which brings that type into this
        ''' contract's serializable data.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01010StreamingService/Dummy", ReplyAction:="http://tempuri.org/IGSM01010StreamingService/DummyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01010StreamingService/DummyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of GSM01010DocNumGridDTO))
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01010StreamingService/Dummy", ReplyAction:="http://tempuri.org/IGSM01010StreamingService/DummyResponse")>  _
        Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of GSM01010DocNumGridDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndDummy(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
