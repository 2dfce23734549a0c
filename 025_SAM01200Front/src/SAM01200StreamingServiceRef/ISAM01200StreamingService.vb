Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace SAM01200StreamingServiceRef
    ''' <summary>
    ''' The streaming contract the client implements; each list comes back as a Message whose action
    ''' is the operation's name (SAM01200StreamingService serves GetAssignmentUserList).
    ''' </summary>
    <ServiceContract()>
    Public Interface ISAM01200StreamingService
        ''' <summary>
        ''' Action and ReplyAction are the bare operation name rather than a URI; the service must
        ''' declare exactly the same strings, or the message will not be dispatched to it. The
        ''' Message return type lets the reply body be streamed.
        ''' </summary>
        <OperationContract(Action:="getUserList", ReplyAction:="getUserList")>
        Function getUserList() As Message
        ''' <summary>
        ''' With AsyncPattern set, WCF maps this Begin method and its End partner onto the same wire
        ''' operation as the synchronous method, so both forms reach the same service method.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="getUserList", ReplyAction:="getUserList")>
        Function BegingetUserList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        ''' <summary>
        ''' The End method carries no OperationContract; WCF pairs it with Begin by name, and it
        ''' must be given the IAsyncResult returned from Begin.
        ''' </summary>
        Function EndgetUserList(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Same sync and async triple as getUserList; like every operation here, it takes no
        ''' arguments, so any keys must travel in the streaming context.
        ''' </summary>
        <OperationContract(Action:="getUserCompanyList", ReplyAction:="getUserCompanyList")>
        Function getUserCompanyList() As Message
        <OperationContract(AsyncPattern:=True, Action:="getUserCompanyList", ReplyAction:="getUserCompanyList")>
        Function BegingetUserCompanyList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndgetUserCompanyList(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Same triple, for the user's menus.
        ''' </summary>
        <OperationContract(Action:="getUserMenuList", ReplyAction:="getUserMenuList")>
        Function getUserMenuList() As Message
        <OperationContract(AsyncPattern:=True, Action:="getUserMenuList", ReplyAction:="getUserMenuList")>
        Function BegingetUserMenuList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndgetUserMenuList(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Same triple; the action strings must match the service exactly.
        ''' </summary>
        <OperationContract(Action:="getCompanyMultiple", ReplyAction:="getCompanyMultiple")>
        Function getCompanyMultiple() As Message
        <OperationContract(AsyncPattern:=True, Action:="getCompanyMultiple", ReplyAction:="getCompanyMultiple")>
        Function BegingetCompanyMultiple(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndgetCompanyMultiple(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Same triple, for getMenuMultiple.
        ''' </summary>
        <OperationContract(Action:="getMenuMultiple", ReplyAction:="getMenuMultiple")>
        Function getMenuMultiple() As Message
        <OperationContract(AsyncPattern:=True, Action:="getMenuMultiple", ReplyAction:="getMenuMultiple")>
        Function BegingetMenuMultiple(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndgetMenuMultiple(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Same triple, for getCompanyCopyList.
        ''' </summary>
        <OperationContract(Action:="getCompanyCopyList", ReplyAction:="getCompanyCopyList")>
        Function getCompanyCopyList() As Message
        <OperationContract(AsyncPattern:=True, Action:="getCompanyCopyList", ReplyAction:="getCompanyCopyList")>
        Function BegingetCompanyCopyList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndgetCompanyCopyList(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Same triple, for getMenuCopyList.
        ''' </summary>
        <OperationContract(Action:="getMenuCopyList", ReplyAction:="getMenuCopyList")>
        Function getMenuCopyList() As Message
        <OperationContract(AsyncPattern:=True, Action:="getMenuCopyList", ReplyAction:="getMenuCopyList")>
        Function BegingetMenuCopyList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndgetMenuCopyList(ByVal result As IAsyncResult) As Message
        ''' <summary>
        ''' Action strings are compared exactly, so the capital G here must match the service's
        ''' declaration.
        ''' </summary>
        <OperationContract(Action:="GetAssignmentUserList", ReplyAction:="GetAssignmentUserList")>
        Function GetAssignmentUserList() As Message
        ''' <summary>
        ''' Begin and End follow the operation's own name, GetAssignmentUserList, so WCF can pair
        ''' them.
        ''' </summary>
        <OperationContract(AsyncPattern:=True, Action:="GetAssignmentUserList", ReplyAction:="GetAssignmentUserList")>
        Function BeginGetAssignmentUserList(ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult
        Function EndGetAssignmentUserList(ByVal result As IAsyncResult) As Message
    End Interface
End Namespace
