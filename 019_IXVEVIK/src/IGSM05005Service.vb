Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_BackEnd
Imports GSM05005Common

''' <summary>
''' Record contract of the translation popup GSM05005 (R_IServicebaseOf_GSM05005DTO/Svc_R_*), as
''' the client's service reference names it.
''' </summary>
<ServiceContract()>
Public Interface IGSM05005Service
    Inherits R_IServicebase(Of GSM05005DTO)
End Interface

''' <summary>
''' Streaming contract of GSM05005: the translation list, its filter in the streaming context.
''' </summary>
<ServiceContract()>
Public Interface IGSM05005StreamingService
    <OperationContract(Action:="getRefreshData", ReplyAction:="getRefreshData"), FaultContract(GetType(R_Common.R_ServiceExceptions))>
    Function getRefreshData() As Message
End Interface
