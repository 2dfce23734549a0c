Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace SAM01400StreamingServiceRef
    ''' <summary>
    ''' Streaming contract of SAM02200StreamingService that SAM02200StreamingServiceClient implements:
    ''' each list or document comes back as a Message, under the bare operation name as Action and
    ''' ReplyAction.
    ''' </summary>
    <ServiceContract(ConfigurationName:="SAM01400StreamingServiceRef.ISAM02200StreamingService")>
    Public Interface ISAM02200StreamingService

        ''' <summary>
        ''' Only this synchronous form carries the fault contract, so a service error typed
        ''' R_ServiceExceptions is declared here and not on the Begin/End pair.
        ''' </summary>
        <OperationContract(Action:="getTemplateList", ReplyAction:="getTemplateList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getTemplateList() As Message

        ''' <summary>
        ''' AsyncPattern with the same Action makes WCF treat this Begin method and
        ''' EndgetTemplateList as the asynchronous form of the same operation, not as a second
        ''' operation.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="getTemplateList", ReplyAction:="getTemplateList")>
        Function BegingetTemplateList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        ''' <summary>
        ''' Takes the IAsyncResult that BegingetTemplateList returned and yields the reply Message;
        ''' it has no OperationContract, because WCF pairs it with the Begin method by its End
        ''' prefix.
        ''' </summary>
        Function EndgetTemplateList(ByVal result As IAsyncResult) As Message

        ''' <summary>
        ''' Built like getTemplateList: no request parameters, a Message reply, and a fault contract
        ''' on the synchronous form only.
        ''' </summary>
        <OperationContract(Action:="getProgramList", ReplyAction:="getProgramList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getProgramList() As Message

        <OperationContract(AsyncPattern:=True, Action:="getProgramList", ReplyAction:="getProgramList")>
        Function BegingetProgramList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        Function EndgetProgramList(ByVal result As IAsyncResult) As Message

        ''' <summary>
        ''' Built like the two before; a WCF Message body can be read only once, so the caller must
        ''' take what it needs in one read.
        ''' </summary>
        <OperationContract(Action:="getRecordDocument", ReplyAction:="getRecordDocument"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getRecordDocument() As Message

        <OperationContract(AsyncPattern:=True, Action:="getRecordDocument", ReplyAction:="getRecordDocument")>
        Function BegingetRecordDocument(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        Function EndgetRecordDocument(ByVal result As IAsyncResult) As Message
    End Interface
End Namespace
