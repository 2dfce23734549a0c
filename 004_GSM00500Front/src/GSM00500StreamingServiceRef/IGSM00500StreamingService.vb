Option Strict On
Option Explicit On

Namespace GSM00500StreamingServiceRef

    ''' <summary>Contract of the client, written from the server's IGSM00500StreamingService (same operations and actions).</summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM00500StreamingServiceRef.IGSM00500StreamingService")>  _
    Public Interface IGSM00500StreamingService
        ''' <summary>
        ''' Declares the streaming calls of the GSM00500 client. Every operation except Dummy takes
        ''' no parameters and returns the raw WCF Message, so the caller reads the body itself
        ''' instead of receiving typed objects. Each call comes as a blocking form plus a Begin/End
        ''' pair that shares one Action. Apart from Dummy, these actions are short names with
        ''' ReplyAction equal to Action, so they must match the server's strings exactly. Fault
        ''' actions keep the tempuri form, even where the operation's own action is short.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getListOfDepartments", ReplyAction:="getListOfDepartments"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getListOfDepartmentsR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getListOfDepartments() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' The same Action as getListOfDepartments, so WCF treats this pair and the blocking call
        ''' as one operation. Nothing is sent but the callback and state.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getListOfDepartments", ReplyAction:="getListOfDepartments")>  _
        Function BegingetListOfDepartments(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the Message as received. A Message body can be read only once, so take a
        ''' MessageBuffer with CreateBufferedCopy before reading it twice.
        ''' </summary>
        Function EndgetListOfDepartments(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' ReplyAction equals Action, so the reply carries the same action header as the request,
        ''' with no Response suffix.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getCmbCenterCode", ReplyAction:="getCmbCenterCode"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getCmbCenterCodeR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbCenterCode() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Starts the request without blocking. The request body carries no caller values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getCmbCenterCode", ReplyAction:="getCmbCenterCode")>  _
        Function BegingetCmbCenterCode(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Yields the reply Message, or throws the declared fault once the reply is in.
        ''' </summary>
        Function EndgetCmbCenterCode(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' Parameterless, like the other list calls. Only the Action header tells the server which
        ''' data is wanted.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getCmbUserId", ReplyAction:="getCmbUserId"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getCmbUserIdR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbUserId() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Shares the getCmbUserId action, so it sends the same request as the blocking form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getCmbUserId", ReplyAction:="getCmbUserId")>  _
        Function BegingetCmbUserId(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' The returned Message holds the reply body until it is read or closed. Close it when
        ''' done.
        ''' </summary>
        Function EndgetCmbUserId(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' The fault action follows the tempuri pattern, while the operation's action is the short
        ''' name, so both strings must stay as the server has them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getListOfUserDepartment", ReplyAction:="getListOfUserDepartment"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getListOfUserDepartmentR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getListOfUserDepartment() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Begins the call. asyncState comes back through the IAsyncResult for the callback.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getListOfUserDepartment", ReplyAction:="getListOfUserDepartment")>  _
        Function BegingetListOfUserDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the reply Message. The caller decides how to read its body.
        ''' </summary>
        Function EndgetListOfUserDepartment(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' Another parameterless list call, returning an untyped Message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getListOfUser", ReplyAction:="getListOfUser"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getListOfUserR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getListOfUser() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Starts getListOfUser without blocking.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getListOfUser", ReplyAction:="getListOfUser")>  _
        Function BegingetListOfUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Must receive the IAsyncResult from BegingetListOfUser.
        ''' </summary>
        Function EndgetListOfUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' Short Action and ReplyAction. A mismatch with the server's string makes the server
        ''' reject the request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getListUserCopyDepartment", ReplyAction:="getListUserCopyDepartment"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getListUserCopyDepartmentR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getListUserCopyDepartment() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Shares the action of the blocking form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getListUserCopyDepartment", ReplyAction:="getListUserCopyDepartment")>  _
        Function BegingetListUserCopyDepartment(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the reply Message, or rethrows a fault.
        ''' </summary>
        Function EndgetListUserCopyDepartment(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' A parameterless list call. The reply body is read by the caller, not by WCF.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getListOfUserMultiple", ReplyAction:="getListOfUserMultiple"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getListOfUserMultipleR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getListOfUserMultiple() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Starts getListOfUserMultiple. The result is available only through the End call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getListOfUserMultiple", ReplyAction:="getListOfUserMultiple")>  _
        Function BegingetListOfUserMultiple(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Yields the raw reply Message.
        ''' </summary>
        Function EndgetListOfUserMultiple(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' The short action name doubles as the reply action, like the other list calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getCmbFromDept", ReplyAction:="getCmbFromDept"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getCmbFromDeptR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbFromDept() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Begins the request. Only callback and state are supplied.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getCmbFromDept", ReplyAction:="getCmbFromDept")>  _
        Function BegingetCmbFromDept(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the Message once the reply arrives.
        ''' </summary>
        Function EndgetCmbFromDept(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' Parameterless. It returns a raw Message, like the other streaming calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getDeptDB", ReplyAction:="getDeptDB"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getDeptDBR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getDeptDB() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Starts getDeptDB without blocking.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getDeptDB", ReplyAction:="getDeptDB")>  _
        Function BegingetDeptDB(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the reply Message, or throws the declared fault.
        ''' </summary>
        Function EndgetDeptDB(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' The only operation here whose Action and ReplyAction follow the tempuri pattern with a
        ''' Response suffix, and the only one with parameters: a GSM00500TreeDTO list and a
        ''' GSM00511DTO list, both serialized into the request body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM00500StreamingService/Dummy", ReplyAction:="http://tempuri.org/IGSM00500StreamingService/DummyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/DummyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Dummy(ByVal poPar1 As System.Collections.Generic.List(Of GSM00500TreeDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSM00511DTO))

        ''' <summary>
        ''' The two lists come before callback and asyncState, in the same order as Dummy.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/IGSM00500StreamingService/Dummy", ReplyAction:="http://tempuri.org/IGSM00500StreamingService/DummyResponse")>  _
        Function BeginDummy(ByVal poPar1 As System.Collections.Generic.List(Of GSM00500TreeDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSM00511DTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns nothing. Calling it still surfaces any fault from the server.
        ''' </summary>
        Sub EndDummy(ByVal result As System.IAsyncResult)
        ''' <summary>
        ''' Back to the short-name action style. It returns an untyped Message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500StreamingService/getComboPropertyListR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getComboPropertyList() As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Starts getComboPropertyList. The reply comes through EndgetComboPropertyList.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>  _
        Function BegingetComboPropertyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the reply Message. Its body can be read once.
        ''' </summary>
        Function EndgetComboPropertyList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface

End Namespace
