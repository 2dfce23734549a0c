Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02300Back

''' <summary>
''' Contracts of SAM02300 (generated reports), written from the front's proxies: record operations under
''' R_IServicebaseOf_SAM02300DTO and the streamed list.
''' </summary>
<ServiceContract()>
Public Interface ISAM02300Service
    Inherits R_IServicebase(Of SAM02300DTO)
End Interface

''' <summary>
''' The reports of the user (context CUSER_ID) as Byte() chunks of SAM02300DTOnon, and one report with its file (CREPORT_GUID, CUSER_ID) as XML.
''' </summary>
<ServiceContract()>
Public Interface ISAM02300StreamingService

    <OperationContract(Action:="GetReportList", ReplyAction:="GetReportList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetReportList() As Message

    <OperationContract(Action:="GetByteFile", ReplyAction:="GetByteFile")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetByteFile() As Message
End Interface
