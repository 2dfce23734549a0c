Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02400Back

''' <summary>
''' Contracts of SAM02400 (SMTP types), written from the front's proxies: record operations under
''' R_IServicebaseOf_SAM02400DTO, the extra operations and the streamed list.
''' </summary>
<ServiceContract()>
Public Interface ISAM02400Service
    Inherits R_IServicebase(Of SAM02400DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function CheckSMTPId(ByVal pcSMTPId As String) As String
End Interface

''' <summary>
''' The SMTP types of the company (context CCOMPANY_ID) as Byte() chunks of SAM02400DTOnon.
''' </summary>
<ServiceContract()>
Public Interface ISAM02400StreamingService

    <OperationContract(Action:="GetTypeList", ReplyAction:="GetTypeList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetTypeList() As Message
End Interface
