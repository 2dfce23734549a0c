Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM00200Common

''' <summary>
''' Contracts of SAM00200 (lines of business), written from 054_SAM00200Front's
''' OSAM00200Service.vb: record operations under R_IServicebaseOf_SAM00200DTO, checkLOB, and the
''' streamed list getLOBList.
''' </summary>
<ServiceContract()>
Public Interface ISAM00200Service
    Inherits R_IServicebase(Of SAM00200DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function checkLOB(ByVal pcLOBCode As String) As Boolean
End Interface

<ServiceContract()>
Public Interface ISAM00200StreamingService

    <OperationContract(Action:="getLOBList", ReplyAction:="getLOBList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getLOBList() As Message
End Interface
