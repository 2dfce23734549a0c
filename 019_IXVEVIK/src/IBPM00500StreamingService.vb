' WCF contract of five parameterless operations that return raw Message objects for activity
' approval lists, combo lists and multiple assignments. Each Action equals its method name, so
' requests are routed by that string.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPM00500Common

<ServiceContract()>
Public Interface IBPM00500StreamingService
    ''' <summary>
    ''' Every operation here declares R_ServiceExceptions as its fault contract, so clients can
    ''' receive typed faults of that type from any of them.
    ''' </summary>
    <OperationContract(Action:="GetActivityApprovalList", ReplyAction:="GetActivityApprovalList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetActivityApprovalList() As Message

    <OperationContract(Action:="GetCmbApprovalList", ReplyAction:="GetCmbApprovalList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbApprovalList() As Message

    <OperationContract(Action:="GetCmbUserList", ReplyAction:="GetCmbUserList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbUserList() As Message

    <OperationContract(Action:="GetActivityApprovalUserList", ReplyAction:="GetActivityApprovalUserList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetActivityApprovalUserList() As Message

    <OperationContract(Action:="GetMultipleAssignmentList", ReplyAction:="GetMultipleAssignmentList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetMultipleAssignmentList() As Message

End Interface
