Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common

''' <summary>
''' The access history of a company (context CompId) as XML SAM01700DTO rows; Dummy names the row type for the client.
''' </summary>
<ServiceContract()>
Public Interface ISAM01700StreamingService

    <OperationContract(Action:="GetHistory", ReplyAction:="GetHistory")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetHistory() As Message

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub Dummy(ByVal poPar As List(Of SAM01700Back.SAM01700DTO))
End Interface
