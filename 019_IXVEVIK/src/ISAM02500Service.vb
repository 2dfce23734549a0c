Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02500Back

''' <summary>
''' Contracts of SAM02500 (e-mail outbox), written from the front's proxies: record operations under
''' R_IServicebaseOf_SAM02500DTO, the extra operations and the streamed list.
''' </summary>
<ServiceContract()>
Public Interface ISAM02500Service
    Inherits R_IServicebase(Of SAM02500DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub Reprocess(ByVal pcCompanyId As String, ByVal pcEmailId As String)
End Interface

''' <summary>
''' The failed e-mails of the company (context CCOMPANY_ID) as Byte() chunks of SAM02500DTOnon.
''' </summary>
<ServiceContract()>
Public Interface ISAM02500StreamingService

    <OperationContract(Action:="GetOutboxList", ReplyAction:="GetOutboxList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetOutboxList() As Message
End Interface
