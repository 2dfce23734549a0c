Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02600Back

''' <summary>
''' Contracts of SAM02600 (platforms), written from the front's proxies: record operations under
''' R_IServicebaseOf_SAM02600DTO and the streamed list.
''' </summary>
<ServiceContract()>
Public Interface ISAM02600Service
    Inherits R_IServicebase(Of SAM02600DTO)
End Interface

''' <summary>
''' The platform list as Byte() chunks of SAM02600DTOnon.
''' </summary>
<ServiceContract()>
Public Interface ISAM02600StreamingService

    <OperationContract(Action:="GetData", ReplyAction:="GetData")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetData() As Message
End Interface
