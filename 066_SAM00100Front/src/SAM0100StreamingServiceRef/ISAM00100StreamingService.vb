Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace SAM0100StreamingServiceRef
    ''' <summary>
    ''' Streaming contract of SAM00100StreamingService: the currency and rate-type lists come back
    ''' as Messages under their bare names; Dummy keeps the default action and only makes the grid
    ''' DTO types known to the contract.
    ''' </summary>
    <ServiceContract(ConfigurationName:="SAM0100StreamingServiceRef.ISAM00100StreamingService")>
    Public Interface ISAM00100StreamingService
        ''' <summary>
        ''' The Action and ReplyAction are set to the bare name, and the service side must use the
        ''' same strings. A fault of type R_ServiceExceptions arrives on the client as
        ''' FaultException(Of R_ServiceExceptions).
        ''' </summary>
        <OperationContract(Action:="getCurrList", ReplyAction:="getCurrList"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getCurrList() As Message

        ''' <summary>
        ''' AsyncPattern pairs this method with EndgetCurrList as the asynchronous form of the same
        ''' getCurrList action.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="getCurrList", ReplyAction:="getCurrList")>
        Function BegingetCurrList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        ''' <summary>
        ''' This has no OperationContract of its own, because it completes the Begin call and
        ''' returns the reply Message, which can be read only once.
        ''' </summary>
        Function EndgetCurrList(ByVal result As IAsyncResult) As Message

        ''' <summary>
        ''' This has the same shape as getCurrList, under the action getListRateType.
        ''' </summary>
        <OperationContract(Action:="getListRateType", ReplyAction:="getListRateType"), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getListRateType() As Message

        ''' <summary>
        ''' This is the asynchronous form of getListRateType, completed by EndgetListRateType.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="getListRateType", ReplyAction:="getListRateType")>
        Function BegingetListRateType(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        ''' <summary>
        ''' This returns the rate-type reply Message, whose body can be consumed once.
        ''' </summary>
        Function EndgetListRateType(ByVal result As IAsyncResult) As Message

        ''' <summary>
        ''' No Action is given, so WCF derives the default action from the contract and the
        ''' operation name.
        ''' </summary>
        <OperationContract(), FaultContract(GetType(R_Common.R_ServiceExceptions), Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Sub Dummy(ByVal poPar As List(Of SAM00100GridDTO), ByVal poPar2 As List(Of SAM00110GridDTO))

        ''' <summary>
        ''' This is paired with EndDummy and takes the same two lists as Dummy.
        ''' </summary>
        <OperationContract(AsyncPattern:=True)>
        Function BeginDummy(ByVal poPar As List(Of SAM00100GridDTO), ByVal poPar2 As List(Of SAM00110GridDTO), ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult

        ''' <summary>
        ''' This completes BeginDummy and returns no value.
        ''' </summary>
        Sub EndDummy(ByVal result As IAsyncResult)
    End Interface

    ''' <summary>The currency row type that Dummy names (SAM00100Back.SAM00100GridDTO).</summary>
    <DataContract(Name:="SAM00100GridDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM00100Back"), Serializable()>
    Public Class SAM00100GridDTO
    End Class

    ''' <summary>The rate-type row type that Dummy names (SAM00100Back.SAM00110GridDTO).</summary>
    <DataContract(Name:="SAM00110GridDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM00100Back"), Serializable()>
    Public Class SAM00110GridDTO
        Inherits R_DTOBase
    End Class
End Namespace
