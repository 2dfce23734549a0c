Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM00100Back

''' <summary>
''' Contracts of SAM00100 (currencies) and SAM00120 (rate types), written from the proxies of
''' 066_SAM00100Front: record operations under R_IServicebaseOf_SAM00100DTO / _SAM00110DTO, the
''' currency checks, and the streamed lists (bare action names).
''' </summary>
<ServiceContract()>
Public Interface ISAM00100Service
    Inherits R_IServicebase(Of SAM00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function checkCurr(ByVal pcCurrCode As String) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function checkDel(ByVal pcCurrCode As String) As Boolean
End Interface

<ServiceContract()>
Public Interface ISAM00110Service
    Inherits R_IServicebase(Of SAM00110DTO)
End Interface

<ServiceContract()>
Public Interface ISAM00100StreamingService

    <OperationContract(Action:="getCurrList", ReplyAction:="getCurrList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getCurrList() As Message

    <OperationContract(Action:="getListRateType", ReplyAction:="getListRateType")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getListRateType() As Message

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub Dummy(ByVal poPar As List(Of SAM00100GridDTO), ByVal poPar2 As List(Of SAM00110GridDTO))
End Interface
