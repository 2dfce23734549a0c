Imports System.ServiceModel

Namespace GSM01000StreamingServiceRef
    ''' <summary>
    ''' Contract of GSM01000StreamingService as the server publishes it (019): each operation streams its rows back
    ''' as a Message; Action and ReplyAction are the bare operation name.
    ''' </summary>
    <ServiceContract(ConfigurationName:="GSM01000StreamingServiceRef.IGSM01000StreamingService")>
    Public Interface IGSM01000StreamingService
        ''' <summary>
        ''' Takes no arguments and returns the reply as an untyped Message, so the caller parses the
        ''' body and can read it only once. Server faults matching R_ServiceExceptions arrive as
        ''' FaultException(Of R_ServiceExceptions); the Name and Namespace here must match the
        ''' server's fault type, or the fault arrives as a plain FaultException.
        ''' </summary>
        <OperationContract(Action:="getTransProfile", ReplyAction:="getTransProfile"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getTransProfile() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' With AsyncPattern, WCF treats this Begin method and its End partner as the same
        ''' operation as getTransProfile, so its Action and ReplyAction must stay identical to the
        ''' synchronous declaration.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="getTransProfile", ReplyAction:="getTransProfile")>
        Function BegingetTransProfile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Carries no OperationContract attribute. WCF finds it through the End prefix and the
        ''' matching name, so renaming the Begin method means renaming this one too.
        ''' </summary>
        Function EndgetTransProfile(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <OperationContract(Action:="getListDepartment", ReplyAction:="getListDepartment"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getListDepartment() As System.ServiceModel.Channels.Message

        <OperationContract(AsyncPattern:=True, Action:="getListDepartment", ReplyAction:="getListDepartment")>
        Function BegingetListDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        Function EndgetListDepartment(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <OperationContract(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getComboPropertyList() As System.ServiceModel.Channels.Message

        <OperationContract(AsyncPattern:=True, Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>
        Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' The returned Message holds the reply body until that body is read or the message is
        ''' closed; dispose it after reading.
        ''' </summary>
        Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <OperationContract(Action:="getComboDelimeterList", ReplyAction:="getComboDelimeterList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getComboDelimeterList() As System.ServiceModel.Channels.Message

        <OperationContract(AsyncPattern:=True, Action:="getComboDelimeterList", ReplyAction:="getComboDelimeterList")>
        Function BegingetComboDelimeterList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        Function EndgetComboDelimeterList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Unlike the other operations, this one uses namespace-qualified tempuri Action URIs and
        ''' has no fault contract, so the server must declare the same Action strings or the call is
        ''' not dispatched. It is not one-way, so it still waits for an empty reply.
        ''' </summary>
        <OperationContract(Action:="http://tempuri.org/IGSM01000StreamingService/Dummy", ReplyAction:="http://tempuri.org/IGSM01000StreamingService/DummyResponse")>
        Sub Dummy(ByVal poPar1 As List(Of GSM01000TransProfileDTO))

        <OperationContract(AsyncPattern:=True, Action:="http://tempuri.org/IGSM01000StreamingService/Dummy", ReplyAction:="http://tempuri.org/IGSM01000StreamingService/DummyResponse")>
        Function BeginDummy(ByVal poPar1 As List(Of GSM01000TransProfileDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Ends the Dummy call. It returns nothing but rethrows any error from the request.
        ''' </summary>
        Sub EndDummy(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
