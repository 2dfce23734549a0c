Option Strict On
Option Explicit On


Namespace GSI00200StreamingServiceRef
    
    ''' <summary>
    ''' Service contract whose operations take no arguments and return a raw Message, so callers
    ''' read the reply body themselves instead of receiving typed data. ConfigurationName must match
    ''' the contract named in the client endpoint configuration. Each operation appears once in
    ''' synchronous form and once as a Begin/End asynchronous pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSI00200StreamingServiceRef.IGSI00200StreamingService")>  _
    Public Interface IGSI00200StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are bare names, not tempuri URIs, and the same string serves both
        ''' request and reply. They must match the service's operation exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getListCombo", ReplyAction:="getListCombo"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSI00200StreamingService/getListComboR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getListCombo() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' This pair shares the synchronous operation's actions, so both forms are one operation on
        ''' the wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getListCombo", ReplyAction:="getListCombo")>  _
        Function BegingetListCombo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks until the reply arrives and rethrows any fault. The result must come from
        ''' BegingetListCombo.
        ''' </summary>
        Function EndgetListCombo(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Declaring R_ServiceExceptions as the fault contract lets a service-side failure reach
        ''' the client as a typed fault carrying that detail rather than an untyped one. The fault
        ''' action is a tempuri URI, while the operation's own actions are bare names.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getGridList", ReplyAction:="getGridList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSI00200StreamingService/getGridListR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getGridList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Shares getGridList's Action and ReplyAction, so this pair and the synchronous method map
        ''' to a single operation. Renaming either action string would split them apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getGridList", ReplyAction:="getGridList")>  _
        Function BegingetGridList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Accepts only the IAsyncResult returned by BegingetGridList and hands back the same kind
        ''' of raw Message as the synchronous call.
        ''' </summary>
        Function EndgetGridList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The fault action is split across two concatenated literals. The joined string must stay
        ''' identical to the action the service declares for this fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getGridByReference", ReplyAction:="getGridByReference"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSI00200StreamingService/getGridByReferenceR_ServiceExcept"& _ 
            "ionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getGridByReference() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Its actions must match getGridByReference's exactly for the two forms to stay one
        ''' operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getGridByReference", ReplyAction:="getGridByReference")>  _
        Function BegingetGridByReference(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The result must come from BegingetGridByReference. Any fault raised during the call
        ''' surfaces here.
        ''' </summary>
        Function EndgetGridByReference(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
    End Interface
    
End Namespace
