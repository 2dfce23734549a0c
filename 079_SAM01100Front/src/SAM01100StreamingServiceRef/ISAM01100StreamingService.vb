Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace SAM01100StreamingServiceRef
    ''' <summary>
    ''' Streaming contract that SAM01100StreamingServiceClient implements: each list comes back as a
    ''' Message, under the bare operation name as Action and ReplyAction.
    ''' </summary>
    <ServiceContract(ConfigurationName:="SAM01100StreamingServiceRef.ISAM01100StreamingService")>
    Public Interface ISAM01100StreamingService

        ''' <summary>
        ''' The operation takes no arguments and returns the raw Message, so the caller reads the
        ''' body itself rather than receiving a typed list. A declared service fault arrives as a
        ''' FaultException carrying R_ServiceExceptions from the R_Common data-contract namespace.
        ''' </summary>
        <OperationContract(Action:="getMenuList", ReplyAction:="getMenuList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getMenuList() As Message

        ''' <summary>
        ''' With AsyncPattern, WCF treats this Begin method and its End partner as the same
        ''' getMenuList operation. The Action and ReplyAction must therefore stay equal to the
        ''' synchronous form.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="getMenuList", ReplyAction:="getMenuList")>
        Function BegingetMenuList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        ''' <summary>
        ''' This End method carries no OperationContract. WCF pairs it with BegingetMenuList by
        ''' name, and it must receive that call's IAsyncResult to yield the reply Message.
        ''' </summary>
        Function EndgetMenuList(ByVal result As IAsyncResult) As Message

        ''' <summary>
        ''' This operation has the same shape as getMenuList: a synchronous form and a Begin/End
        ''' pair sharing one bare Action.
        ''' </summary>
        <OperationContract(Action:="getMenuProgramList", ReplyAction:="getMenuProgramList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getMenuProgramList() As Message

        <OperationContract(AsyncPattern:=True, Action:="getMenuProgramList", ReplyAction:="getMenuProgramList")>
        Function BegingetMenuProgramList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        Function EndgetMenuProgramList(ByVal result As IAsyncResult) As Message

        ''' <summary>
        ''' Here too the Action is the bare name, so it must match the name the service side uses
        ''' exactly.
        ''' </summary>
        <OperationContract(Action:="getProgramList", ReplyAction:="getProgramList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getProgramList() As Message

        <OperationContract(AsyncPattern:=True, Action:="getProgramList", ReplyAction:="getProgramList")>
        Function BegingetProgramList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        Function EndgetProgramList(ByVal result As IAsyncResult) As Message

        ''' <summary>
        ''' This is the last of the four list operations, again returning an untyped Message.
        ''' </summary>
        <OperationContract(Action:="getProgramButton", ReplyAction:="getProgramButton"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getProgramButton() As Message

        <OperationContract(AsyncPattern:=True, Action:="getProgramButton", ReplyAction:="getProgramButton")>
        Function BegingetProgramButton(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        Function EndgetProgramButton(ByVal result As IAsyncResult) As Message
    End Interface
End Namespace
