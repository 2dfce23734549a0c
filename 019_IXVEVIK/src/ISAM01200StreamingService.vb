Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common

''' <summary>
''' The users with their assignment to the company of the streaming context (CCOMPANY_ID), streamed
''' as chunks of SAM01200Common.SAM01200UserDTOnon.
''' </summary>
<ServiceContract()>
Public Interface ISAM01200StreamingService
    <OperationContract(Action:="GetAssignmentUserList", ReplyAction:="GetAssignmentUserList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetAssignmentUserList() As Message
End Interface
