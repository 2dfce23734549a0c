' Declares the client-side WCF contract for a streaming service, through which callers get
' database-name and server-name results as raw messages and can call an operation that takes lists
' of DatabaseDTO and ServerDTO. Each operation comes as a synchronous method plus a Begin/End
' pair, so the same call can be made without blocking. The synchronous methods declare
' R_ServiceExceptions faults, so the service can send back typed errors.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace SAM01600StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01600StreamingServiceRef.ISAM01600StreamingService")>  _
    Public Interface ISAM01600StreamingService
        
        ''' <summary>
        ''' Returns an untyped Message rather than a data contract, so the caller must read and
        ''' deserialize the body itself. The bare action string must match the service's action
        ''' exactly, or dispatch fails.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetDatabaseName", ReplyAction:="GetDatabaseName"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01600StreamingService/GetDatabaseNameR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetDatabaseName() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Shares the Action of GetDatabaseName, so WCF treats this pair as the asynchronous form
        ''' of the same operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetDatabaseName", ReplyAction:="GetDatabaseName")>  _
        Function BeginGetDatabaseName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult returned by BeginGetDatabaseName and returns its Message.
        ''' </summary>
        Function EndGetDatabaseName(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as GetDatabaseName: raw Message out and a bare action string that the service
        ''' must match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetServerName", ReplyAction:="GetServerName"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01600StreamingService/GetServerNameR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetServerName() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetServerName", ReplyAction:="GetServerName")>  _
        Function BeginGetServerName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetServerName(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Uses full tempuri URIs for its actions. It has a ReplyAction, so it is request/reply
        ''' even though nothing is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01600StreamingService/Dummy", ReplyAction:="http://tempuri.org/ISAM01600StreamingService/DummyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01600StreamingService/DummyR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Dummy(ByVal poPar2 As System.Collections.Generic.List(Of DatabaseDTO), ByVal poPar3 As System.Collections.Generic.List(Of ServerDTO))
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01600StreamingService/Dummy", ReplyAction:="http://tempuri.org/ISAM01600StreamingService/DummyResponse")>  _
        Function BeginDummy(ByVal poPar2 As System.Collections.Generic.List(Of DatabaseDTO), ByVal poPar3 As System.Collections.Generic.List(Of ServerDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes BeginDummy. Call it to learn whether the service call succeeded.
        ''' </summary>
        Sub EndDummy(ByVal result As System.IAsyncResult)
    End Interface
    
End Namespace
