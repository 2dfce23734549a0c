Imports System.ServiceModel

Namespace GSM01020StreamingServiceRef
    ''' <summary>
    ''' Contract of GSM01020StreamingService as the server publishes it (019): each operation streams its rows back
    ''' as a Message; Action and ReplyAction are the bare operation name.
    ''' </summary>
    <ServiceContract(ConfigurationName:="GSM01020StreamingServiceRef.IGSM01020StreamingService")>
    Public Interface IGSM01020StreamingService
        ''' <summary>
        ''' Declares a parameterless request whose reply is an untyped Message, and the caller reads
        ''' the rows from its body once. R_ServiceExceptions faults arrive typed only because this
        ''' FaultContract's Name and Namespace match the server's.
        ''' </summary>
        <OperationContract(Action:="getListAppUser", ReplyAction:="getListAppUser"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getListAppUser() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Shares the Action of getListAppUser, so WCF maps this Begin method and EndgetListAppUser
        ''' onto the same operation.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="getListAppUser", ReplyAction:="getListAppUser")>
        Function BegingetListAppUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' An End method carries no OperationContract; WCF matches it to BegingetListAppUser by
        ''' name.
        ''' </summary>
        Function EndgetListAppUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Each operation here uses its own name as both Action and ReplyAction, so the server must
        ''' dispatch on these exact strings; renaming one side alone breaks the call.
        ''' </summary>
        <OperationContract(Action:="getReplacementList", ReplyAction:="getReplacementList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getReplacementList() As System.ServiceModel.Channels.Message

        <OperationContract(AsyncPattern:=True, Action:="getReplacementList", ReplyAction:="getReplacementList")>
        Function BegingetReplacementList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        Function EndgetReplacementList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <OperationContract(Action:="getListUser", ReplyAction:="getListUser"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getListUser() As System.ServiceModel.Channels.Message

        <OperationContract(AsyncPattern:=True, Action:="getListUser", ReplyAction:="getListUser")>
        Function BegingetListUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' The returned Message is IDisposable. Closing it releases the reply body, after which the
        ''' body can no longer be read.
        ''' </summary>
        Function EndgetListUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <OperationContract(Action:="getDepartment", ReplyAction:="getDepartment"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getDepartment() As System.ServiceModel.Channels.Message

        <OperationContract(AsyncPattern:=True, Action:="getDepartment", ReplyAction:="getDepartment")>
        Function BegingetDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Ends getDepartment and returns its Message; a fault in the reply is thrown here rather
        ''' than by BegingetDepartment.
        ''' </summary>
        Function EndgetDepartment(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

    End Interface
End Namespace
