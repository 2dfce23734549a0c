Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports GSM04300Back

''' <summary>
''' Contracts of GSM04300 (products), written from the front's proxies: the record operations under
''' R_IServicebaseOf_GSM04300ConDTO, the product operations and the streamed lists.
''' </summary>
<ServiceContract()>
Public Interface IGSM04300RegularService
    Inherits R_IServicebase(Of GSM04300ConDTO)

    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))>
    Function GetCurrency(ByVal poParam As GSM04300DTO) As GSM04300DTO

    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))>
    Function Deactivate(ByVal poParam As GSM04300DTO) As Object

    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))>
    Function CheckEnabledPrdctName(ByVal poParam As GSM04300DTO) As GSM04300DTO

    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))>
    Function CheckEnabledRpclmntCost(ByVal poParam As GSM04300DTO) As Integer

    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))>
    Function AddSRReqMaster(ByVal poParam As GSM04300DTO) As Object

    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))>
    Function AddPJReqMaster(ByVal poParam As GSM04300DTO) As Object

    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))>
    Function PrdctIdLostFocus(ByVal poParam As GSM04300DTO) As GSM04300DTO

    <OperationContract(), FaultContract(GetType(R_ServiceExceptions))>
    Function CheckJournalGroup(ByVal poParam As GSM04300DTO) As Integer
End Interface

''' <summary>
''' The product list and the import's journal groups and categories (context cCompanyId), and the
''' rows of the print, as Byte() chunks of GSM04300Common rows.
''' </summary>
<ServiceContract()>
Public Interface IGSM04300StreamingService

    <OperationContract(Action:="GetHeaderDataList", ReplyAction:="GetHeaderDataList"), FaultContract(GetType(R_ServiceExceptions))>
    Function GetHeaderDataList() As Message

    <OperationContract(Action:="GetJrnCat", ReplyAction:="GetJrnCat"), FaultContract(GetType(R_ServiceExceptions))>
    Function GetJrnCat() As Message

    <OperationContract(Action:="GetDataReport", ReplyAction:="GetDataReport"), FaultContract(GetType(R_ServiceExceptions))>
    Function GetDataReport() As Message
End Interface
