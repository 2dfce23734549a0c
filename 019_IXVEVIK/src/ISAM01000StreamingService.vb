Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common

''' <summary>
''' The platform list of a company (streaming context CCOMPANY_ID), streamed as PlatformDTOnon XML.
''' </summary>
<ServiceContract()>
Public Interface ISAM01000StreamingService
    <OperationContract(Action:="GetPlatformList", ReplyAction:="GetPlatformList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetPlatformList() As Message
End Interface
