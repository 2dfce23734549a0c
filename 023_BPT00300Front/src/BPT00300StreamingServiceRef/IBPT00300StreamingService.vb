' Declares the client-side WCF contract for a service that returns five lists as raw messages,
' with no typed parameters or results. Each list is exposed twice: a synchronous call returning a
' System.ServiceModel.Channels.Message, and a Begin/End pair in the asynchronous programming
' model. Both forms of an operation carry the same Action, so WCF treats them as one operation. An
' asynchronous caller calls Begin with a callback and state, then passes the returned IAsyncResult
' to End to get the reply.
Option Strict On
Option Explicit On


Namespace BPT00300StreamingServiceRef
    
    ''' <summary>
    ''' ConfigurationName must match the contract name in the endpoint configuration, or the channel
    ''' factory cannot find its binding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPT00300StreamingServiceRef.IBPT00300StreamingService")>  _
    Public Interface IBPT00300StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the bare operation name, so the service must dispatch on
        ''' exactly this string. The reply is an unread Message whose body can be consumed only
        ''' once. A server failure of type R_ServiceExceptions reaches the caller as a typed fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300StreamingService/getComboPropertyListR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboPropertyList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' AsyncPattern marks this as the Begin half. WCF pairs it with EndgetComboPropertyList by
        ''' name and maps it to the same operation as the synchronous call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>  _
        Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult returned by the matching Begin call. It yields the reply message,
        ''' or raises the fault the call produced.
        ''' </summary>
        Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as the property list: no parameters, a raw Message reply, and the same fault
        ''' type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboUnitList", ReplyAction:="getComboUnitList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300StreamingService/getComboUnitListR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboUnitList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin half of the unit-list operation, paired with EndgetComboUnitList by name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboUnitList", ReplyAction:="getComboUnitList")>  _
        Function BegingetComboUnitList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetComboUnitList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Returns the transaction list as a raw Message. Failures surface through the same
        ''' R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTransactionList", ReplyAction:="getTransactionList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300StreamingService/getTransactionListR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTransactionList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTransactionList", ReplyAction:="getTransactionList")>  _
        Function BegingetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Returns the tenant list with the same request, reply and fault handling as the other
        ''' operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTenantList", ReplyAction:="getTenantList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300StreamingService/getTenantListR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTenantList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTenantList", ReplyAction:="getTenantList")>  _
        Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Returns the working list. It follows the same sync-plus-Begin/End pattern as every other
        ''' operation here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getWorkingList", ReplyAction:="getWorkingList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00300StreamingService/getWorkingListR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getWorkingList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getWorkingList", ReplyAction:="getWorkingList")>  _
        Function BegingetWorkingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the asynchronous working-list call and returns its reply message.
        ''' </summary>
        Function EndgetWorkingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
End Namespace
