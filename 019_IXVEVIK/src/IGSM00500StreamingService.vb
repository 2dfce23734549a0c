Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports GSM00500Back

''' <summary>
''' Streaming contract of GSM00500/GSM00510/GSM00511/GSM00512/GSM00520, written from the client's
''' service reference: each list goes back as chunked bytes under the action of its own name;
''' its arguments come in the streaming context.
''' </summary>
<ServiceContract()>
Public Interface IGSM00500StreamingService
    ''' <summary>
    ''' Every list operation takes no parameters and returns a raw WCF Message. Its Action and
    ''' ReplyAction are both set to the operation's name, and R_ServiceExceptions is its declared
    ''' fault. Because the action strings are written out by hand, renaming an operation means
    ''' changing both strings with it, or the client will no longer reach it.
    ''' </summary>
    <OperationContract(Action:="getListOfDepartments", ReplyAction:="getListOfDepartments"), FaultContract(GetType(R_ServiceExceptions))>
    Function getListOfDepartments() As Message
    <OperationContract(Action:="getCmbCenterCode", ReplyAction:="getCmbCenterCode"), FaultContract(GetType(R_ServiceExceptions))>
    Function getCmbCenterCode() As Message
    <OperationContract(Action:="getCmbUserId", ReplyAction:="getCmbUserId"), FaultContract(GetType(R_ServiceExceptions))>
    Function getCmbUserId() As Message
    <OperationContract(Action:="getListOfUserDepartment", ReplyAction:="getListOfUserDepartment"), FaultContract(GetType(R_ServiceExceptions))>
    Function getListOfUserDepartment() As Message
    <OperationContract(Action:="getListOfUser", ReplyAction:="getListOfUser"), FaultContract(GetType(R_ServiceExceptions))>
    Function getListOfUser() As Message
    <OperationContract(Action:="getListUserCopyDepartment", ReplyAction:="getListUserCopyDepartment"), FaultContract(GetType(R_ServiceExceptions))>
    Function getListUserCopyDepartment() As Message
    <OperationContract(Action:="getListOfUserMultiple", ReplyAction:="getListOfUserMultiple"), FaultContract(GetType(R_ServiceExceptions))>
    Function getListOfUserMultiple() As Message
    <OperationContract(Action:="getCmbFromDept", ReplyAction:="getCmbFromDept"), FaultContract(GetType(R_ServiceExceptions))>
    Function getCmbFromDept() As Message
    <OperationContract(Action:="getDeptDB", ReplyAction:="getDeptDB"), FaultContract(GetType(R_ServiceExceptions))>
    Function getDeptDB() As Message
    ''' <summary>
    ''' The same action string, getComboPropertyList, is also declared in IGSM01000StreamingService,
    ''' but the two are separate contracts.
    ''' </summary>
    <OperationContract(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList"), FaultContract(GetType(R_ServiceExceptions))>
    Function getComboPropertyList() As Message
    ''' <summary>
    ''' Dummy has no FaultContract and returns nothing. Its two list parameters make GSM00500TreeDTO
    ''' and GSM00511DTO part of the contract's published types.
    ''' </summary>
    <OperationContract()>
    Sub Dummy(ByVal poPar1 As List(Of GSM00500TreeDTO), ByVal poPar2 As List(Of GSM00511DTO))
End Interface
