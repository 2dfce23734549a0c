Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd

''' <summary>
''' Contracts of SAM01500 (sessions and locks) and of its twin SAM01300, written from the proxies of
''' 026_SAM01500Front and 033_SAM01300Front: record operations under R_IServicebaseOf_SAM01500DTO
''' (_SAM01300DTO) and the streamed list getLockingList.
''' </summary>
<ServiceContract()>
Public Interface ISAM01500Service
    Inherits R_IServicebase(Of SAM01500Back.SAM01500DTO)
End Interface

<ServiceContract()>
Public Interface ISAM01500StreamingService

    <OperationContract(Action:="getLockingList", ReplyAction:="getLockingList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getLockingList() As Message
End Interface

<ServiceContract()>
Public Interface ISAM01300Service
    Inherits R_IServicebase(Of SAM01300Back.SAM01300DTO)
End Interface

<ServiceContract()>
Public Interface ISAM01300StreamingService

    <OperationContract(Action:="getLockingList", ReplyAction:="getLockingList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getLockingList() As Message
End Interface
