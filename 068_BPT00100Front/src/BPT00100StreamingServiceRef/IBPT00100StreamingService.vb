' Declares the client-side contract for a service with five parameterless operations, each
' returning a raw WCF Message that the caller must read and deserialize itself. Each operation
' appears twice: as a synchronous method and as a Begin/End pair using the asynchronous pattern.
' Both forms share one Action string, so WCF treats them as a single operation. Async callers call
' Begin first, then pass its IAsyncResult to the matching End to get the reply. Server-side faults
' are declared as R_Common.R_ServiceExceptions.
Option Strict On
Option Explicit On


Namespace BPT00100StreamingServiceRef
    
    ''' <summary>
    ''' The ConfigurationName is the name an endpoint's contract setting in configuration must
    ''' match, so renaming it breaks endpoint lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPT00100StreamingServiceRef.IBPT00100StreamingService")>  _
    Public Interface IBPT00100StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the bare operation name rather than a namespace URI, so the
        ''' service must dispatch on exactly this string. The fault Action is a full URI, split
        ''' across two lines by string concatenation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100StreamingService/getComboPropertyListR_ServiceEx"& _ 
            "ceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboPropertyList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Setting AsyncPattern with the same Action marks this Begin/End pair as the asynchronous
        ''' form of getComboPropertyList rather than a separate operation. The fault contract is
        ''' declared only on the synchronous member.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>  _
        Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This takes the IAsyncResult returned by BegingetComboPropertyList and needs no
        ''' attribute, because WCF pairs it with Begin by the End prefix. A reply or fault from the
        ''' service surfaces here, not in Begin.
        ''' </summary>
        Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The transaction list follows the same pattern: a synchronous call with a declared fault,
        ''' plus an async pair bound to the same Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTransactionList", ReplyAction:="getTransactionList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100StreamingService/getTransactionListR_ServiceExce"& _ 
            "ptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTransactionList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTransactionList", ReplyAction:="getTransactionList")>  _
        Function BegingetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The tenant list uses the same shape, with its fault Action built from the same tempuri
        ''' prefix and operation name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTenantList", ReplyAction:="getTenantList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100StreamingService/getTenantListR_ServiceExcepti"& _ 
            "onsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTenantList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTenantList", ReplyAction:="getTenantList")>  _
        Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="getComboUnitList", ReplyAction:="getComboUnitList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100StreamingService/getComboUnitListR_ServiceExcept"& _ 
            "ionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboUnitList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboUnitList", ReplyAction:="getComboUnitList")>  _
        Function BegingetComboUnitList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetComboUnitList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' getWorkingList keeps the same contract rules as the operations above. Any new operation
        ''' added here needs all three members, with matching Action strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getWorkingList", ReplyAction:="getWorkingList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00100StreamingService/getWorkingListR_ServiceExceptio"& _ 
            "nsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getWorkingList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getWorkingList", ReplyAction:="getWorkingList")>  _
        Function BegingetWorkingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The End call must receive the IAsyncResult from BegingetWorkingList, not one from
        ''' another operation's Begin.
        ''' </summary>
        Function EndgetWorkingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
End Namespace
