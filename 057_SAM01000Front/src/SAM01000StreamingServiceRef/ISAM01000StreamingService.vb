Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace SAM01000StreamingServiceRef
    ''' <summary>
    ''' SMTP account of the company SMTP list (GSM_SMTP_CONFIG row).
    ''' </summary>
    <System.Runtime.Serialization.DataContract(Name:="SMTPDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01000Back"), Serializable()>
    Public Class SMTPDTO
        Inherits R_DTOBase

        ''' <summary>
        ''' Key of the SMTP account. The Name and Namespace on the DataContract above must match the
        ''' server's type, or the serializer will not map this class to it.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()> Public Property CSMTP_ID As String
    End Class

    ''' <summary>
    ''' The streaming contract the client implements; each list comes back as a Message whose action
    ''' is the operation's name (SAM01000StreamingService serves GetPlatformList).
    ''' </summary>
    <ServiceContract()>
    Public Interface ISAM01000StreamingService
        ''' <summary>
        ''' Returns a raw Message rather than a typed list, so the caller must read the company rows
        ''' out of its body.
        ''' </summary>
        <OperationContract(Action:="getCompList", ReplyAction:="getCompList")>
        Function getCompList() As Message
        ''' <summary>
        ''' With AsyncPattern, WCF treats this Begin/End pair and getCompList as one operation, so
        ''' the Action here must stay identical to the synchronous one.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="getCompList", ReplyAction:="getCompList")>
        Function BegingetCompList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        ''' <summary>
        ''' Carries no OperationContract of its own. It completes BegingetCompList and yields the
        ''' same Message as getCompList.
        ''' </summary>
        Function EndgetCompList(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Follows the same pattern as getCompList: the SMTP rows come back inside the Message
        ''' body.
        ''' </summary>
        <OperationContract(Action:="getSMTPList", ReplyAction:="getSMTPList")>
        Function getSMTPList() As Message
        <OperationContract(AsyncPattern:=True, Action:="getSMTPList", ReplyAction:="getSMTPList")>
        Function BegingetSMTPList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndgetSMTPList(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Unlike the two calls above, this action name starts with a capital letter. Actions are
        ''' matched as exact strings, so the casing must stay as it is.
        ''' </summary>
        <OperationContract(Action:="GetPlatformList", ReplyAction:="GetPlatformList")>
        Function GetPlatformList() As Message
        <OperationContract(AsyncPattern:=True, Action:="GetPlatformList", ReplyAction:="GetPlatformList")>
        Function BeginGetPlatformList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndGetPlatformList(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Taking the three row types as parameters puts them among the contract's data types,
        ''' which the Message-returning calls above do not do. Its reply action differs from its
        ''' request action.
        ''' </summary>
        <OperationContract(Action:="Dummy", ReplyAction:="DummyResponse")>
        Sub Dummy(ByVal poPar As List(Of SAM01000GridDTO), ByVal poPar1 As List(Of SMTPDTO), ByVal poPar2 As List(Of PlatformDTOnon))
        ''' <summary>
        ''' Repeats Dummy's request and reply actions exactly so that WCF pairs this with Dummy.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="Dummy", ReplyAction:="DummyResponse")>
        Function BeginDummy(ByVal poPar As List(Of SAM01000GridDTO), ByVal poPar1 As List(Of SMTPDTO), ByVal poPar2 As List(Of PlatformDTOnon), ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        ''' <summary>
        ''' Completes BeginDummy and, like Dummy, returns nothing.
        ''' </summary>
        Sub EndDummy(ByVal result As IAsyncResult)
    End Interface
End Namespace
