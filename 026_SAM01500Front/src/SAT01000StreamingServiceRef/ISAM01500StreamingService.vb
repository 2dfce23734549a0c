' Declares a contract with one operation, getLockingList, which takes no arguments and returns a
' raw Message. It is offered both as a blocking call and as a Begin/End pair. Action and
' ReplyAction are the literal text getLockingList rather than a URI, and the blocking member
' declares server errors as an R_ServiceExceptions fault.
Option Strict Off
Option Explicit On

Namespace SAT01000StreamingServiceRef
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAT01000StreamingServiceRef.ISAM01500StreamingService")>  _
    Public Interface ISAM01500StreamingService

        <System.ServiceModel.OperationContractAttribute(Action:="getLockingList", ReplyAction:="getLockingList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01500StreamingService/getLockingListR_Servic"& _
                "eExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getLockingList() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getLockingList", ReplyAction:="getLockingList")>  _
        Function BegingetLockingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the Message the service replied with, and a Message body can be read only once.
        ''' </summary>
        Function EndgetLockingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface

End Namespace
