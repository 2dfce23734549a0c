' Client-side WCF contract for a streaming service whose single operation returns a raw Message
' rather than a typed DTO. The caller must read and deserialize the message body itself. A
' blocking method and a Begin/End pair share that operation.
Option Strict On
Imports System.ServiceModel

Namespace SAM02500StreamingServiceRef
    <ServiceContractAttribute(ConfigurationName:="SAM02500StreamingServiceRef.ISAM02500StreamingService"), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Interface ISAM02500StreamingService

        ''' <summary>
        ''' Action and ReplyAction are the plain literal GetOutboxList rather than qualified action
        ''' names, so the server must declare exactly that literal.
        ''' </summary>
        <OperationContractAttribute(Action:="GetOutboxList", ReplyAction:="GetOutboxList"),
         FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02500StreamingService/GetOutboxListR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
        Function GetOutboxList() As System.ServiceModel.Channels.Message

        <OperationContractAttribute(AsyncPattern:=True, Action:="GetOutboxList", ReplyAction:="GetOutboxList")> _
        Function BeginGetOutboxList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Must be called with the IAsyncResult from BeginGetOutboxList. It returns the reply
        ''' Message, whose body the caller reads.
        ''' </summary>
        Function EndGetOutboxList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

    End Interface
 
End Namespace
