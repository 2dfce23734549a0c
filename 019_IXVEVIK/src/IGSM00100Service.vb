Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM00100Back

''' <summary>
''' Contracts of GSM00100 (SMTP settings), written from the front's proxies: record operations under
''' R_IServicebaseOf_GSM00100DTO, the extra operations and the streamed list.
''' </summary>
<ServiceContract()>
Public Interface IGSM00100Service
    Inherits R_IServicebase(Of GSM00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function CheckDelete(ByVal poParam As GSM00100DTO) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub TestSendEmail(ByVal poParam As EmailDTO)
End Interface

''' <summary>
''' The SMTP settings as Byte() chunks of GSM00100DTOnon.
''' </summary>
<ServiceContract()>
Public Interface IGSM00100StreamingService

    <OperationContract(Action:="getSMTPList", ReplyAction:="getSMTPList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getSMTPList() As Message
End Interface
