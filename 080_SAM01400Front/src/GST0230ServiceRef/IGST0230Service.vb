' Declares the client contract for one parameterless operation that returns nothing,
' sSetPasswordExpired. It comes in a blocking form and a Begin/End form that share one SOAP
' action, and GST0230ServiceClient implements it by forwarding each call to a WCF channel.
Option Strict On
Option Explicit On


Namespace GST0230ServiceRef
    
    ''' <summary>
    ''' A configuration-built proxy finds its endpoint by matching this ConfigurationName against an
    ''' endpoint's contract attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GST0230ServiceRef.IGST0230Service")>  _
    Public Interface IGST0230Service
        
        ''' <summary>
        ''' Without a return value, a declared R_ServiceExceptions fault is the only way the server
        ''' can report a failure.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST0230Service/sSetPasswordExpired", ReplyAction:="http://tempuri.org/IGST0230Service/sSetPasswordExpiredResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGST0230Service/sSetPasswordExpiredR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub sSetPasswordExpired()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST0230Service/sSetPasswordExpired", ReplyAction:="http://tempuri.org/IGST0230Service/sSetPasswordExpiredResponse")>  _
        Function BeginsSetPasswordExpired(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns nothing but must still be called with the IAsyncResult, because this is where an
        ''' error from the call is thrown.
        ''' </summary>
        Sub EndsSetPasswordExpired(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
