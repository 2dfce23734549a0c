' Declares a service contract whose two operations take no input and return an untyped Message
' instead of a data contract. Because of that, WCF hands the reply body over unparsed, and the
' caller reads and deserializes it itself, which allows a streamed transfer. The Action values are
' bare operation names, each used as its own ReplyAction, so requests and replies are matched by
' those exact strings. The service must use the same ones.
Namespace BPM00300StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00300StreamingServiceRef.IBPM00300StreamingService")>  _
    Public Interface IBPM00300StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the plain string GetTransactionList, not a URI, and the
        ''' service side must dispatch on exactly this value. The declared fault lets
        ''' R_ServiceExceptions arrive as a typed FaultException.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetTransactionList", ReplyAction:="GetTransactionList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00300StreamingService/GetTransactionListR_ServiceExceptio"& _ 
            "nsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetTransactionList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Shares the Action of the blocking form so both forms send the same request. The result
        ''' comes back from EndGetTransactionList.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetTransactionList", ReplyAction:="GetTransactionList")>  _
        Function BeginGetTransactionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetTransactionList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Has the same shape as GetTransactionList: no input and a raw Message reply, keyed by the
        ''' bare action name GetCmbProperty.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00300StreamingService/GetCmbPropertyR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbProperty() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>  _
        Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
End Namespace
