Option Strict On
Option Explicit On


Namespace BPT00200StreamingServiceRef
    
    ''' <summary>
    ''' Each synchronous operation in this contract takes no arguments and returns an untyped
    ''' Message, so WCF does not deserialize the reply body and callers read it themselves. Its
    ''' ConfigurationName names its own endpoint contract, separate from IBPT00200Service, so the
    ''' two references are configured independently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPT00200StreamingServiceRef.IBPT00200StreamingService")>  _
    Public Interface IBPT00200StreamingService
        
        ''' <summary>
        ''' Here the action and reply action are bare operation names, not tempuri URIs, and the
        ''' reply reuses the request action. Both must match what the streaming service declares.
        ''' The fault action on the next line still uses the tempuri form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200StreamingService/getComboPropertyListR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboPropertyList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' This pair shares the action of getComboPropertyList, so it is the same operation on the
        ''' wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>  _
        Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This returns the same single-read Message as the synchronous call.
        ''' </summary>
        Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' getComboUnitList has the same shape as getComboPropertyList: no request parameters, the
        ''' bare name as both action and reply action, and a fault action in tempuri form. The
        ''' returned Message is IDisposable and belongs to the caller, who should close it after
        ''' reading the body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboUnitList", ReplyAction:="getComboUnitList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200StreamingService/getComboUnitListR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboUnitList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Only the callback and asyncState are passed, because the operation has no inputs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getComboUnitList", ReplyAction:="getComboUnitList")>  _
        Function BegingetComboUnitList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Gives the unit list reply Message once the Begin call has completed, and raises any
        ''' failure of the call.
        ''' </summary>
        Function EndgetComboUnitList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' getTransactionList sends an empty request and returns the reply as a raw Message, whose
        ''' body the caller reads with Message methods such as GetReaderAtBodyContents. The fault
        ''' action is one string that the &amp; _ only wraps across lines.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTransactionList", ReplyAction:="getTransactionList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200StreamingService/getTransactionListR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTransactionList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The asynchronous transaction list call uses the same bare action pair as the synchronous
        ''' one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTransactionList", ReplyAction:="getTransactionList")>  _
        Function BegingetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The transaction list Message is available only from this call. Whoever receives it is
        ''' responsible for closing it.
        ''' </summary>
        Function EndgetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' getTenantList follows the same pattern: no inputs, a bare action name, and a raw Message
        ''' reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTenantList", ReplyAction:="getTenantList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200StreamingService/getTenantListR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTenantList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin takes nothing but the callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTenantList", ReplyAction:="getTenantList")>  _
        Function BegingetTenantList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the tenant list reply Message after completion.
        ''' </summary>
        Function EndgetTenantList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' getWorkingList is another parameterless call returning an untyped Message. Its action
        ''' must stay exactly "getWorkingList" to match the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getWorkingList", ReplyAction:="getWorkingList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPT00200StreamingService/getWorkingListR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getWorkingList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' This shares the getWorkingList action, so it reaches the same service operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getWorkingList", ReplyAction:="getWorkingList")>  _
        Function BegingetWorkingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the working list call and hands the reply Message to the caller.
        ''' </summary>
        Function EndgetWorkingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
    End Interface
    
End Namespace
