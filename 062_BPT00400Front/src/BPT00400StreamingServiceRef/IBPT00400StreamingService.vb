' Declares a second client contract whose five operations take no parameters and each return a raw
' WCF Message instead of a typed object, so the caller, not the contract, reads and deserializes
' the reply body. As in the other contract, every operation has a blocking form and a Begin/End
' pair joined by identical Action strings, with R_ServiceExceptions faults declared on the
' blocking form. A returned Message body can be read only once, so a caller that needs it twice
' must buffer the message first.
Option Strict On
Option Explicit On


Namespace BPT00400StreamingServiceRef
    
    ''' <summary>
    ''' Endpoint configuration must reference this ConfigurationName to build a channel for the
    ''' contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPT00400StreamingServiceRef.IBPT00400StreamingService")>  _
    Public Interface IBPT00400StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the same bare operation name, while the fault action is a
        ''' full URI. The service must use the identical bare name or the request will not be
        ''' dispatched.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400StreamingService/getComboPropertyListR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboPropertyList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' With no parameters, the request carries only its Action. The Begin form adds just the
        ''' callback and state arguments.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>  _
        Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the reply Message unread; the caller decides how to deserialize its body.
        ''' </summary>
        Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same pattern as the property list call, with its own bare Action name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboUnitList", ReplyAction:="getComboUnitList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400StreamingService/getComboUnitListR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboUnitList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin half of the unit list call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboUnitList", ReplyAction:="getComboUnitList")>  _
        Function BegingetComboUnitList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the raw reply Message for the unit list.
        ''' </summary>
        Function EndgetComboUnitList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same pattern, with its own bare Action name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboOvertimeList", ReplyAction:="getComboOvertimeList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400StreamingService/getComboOvertimeListR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboOvertimeList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin half of the overtime list call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboOvertimeList", ReplyAction:="getComboOvertimeList")>  _
        Function BegingetComboOvertimeList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the raw reply Message; read its body once.
        ''' </summary>
        Function EndgetComboOvertimeList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same pattern, with its own bare Action name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTransactionList", ReplyAction:="getTransactionList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400StreamingService/getTransactionListR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTransactionList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin half of the transaction list call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTransactionList", ReplyAction:="getTransactionList")>  _
        Function BegingetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the raw reply Message for the transaction list.
        ''' </summary>
        Function EndgetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same pattern, with its own bare Action name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTenantList", ReplyAction:="getTenantList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00400StreamingService/getTenantListR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTenantList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin half of the tenant list call; its Action must stay equal to the blocking form's.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTenantList", ReplyAction:="getTenantList")>  _
        Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the raw reply Message or throws the declared fault.
        ''' </summary>
        Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
    End Interface
    
End Namespace
