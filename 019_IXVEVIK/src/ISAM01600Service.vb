Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports SAM01600Back

''' <summary>
''' Contracts of SAM01600 (copy a database onto a company's database), written from the proxies of
''' 075_SAM01600Front: CheckCompany (runs the copy) and the streamed name lists.
''' </summary>
<ServiceContract()>
Public Interface ISAM01600Service

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub CheckCompany(ByVal poParam As ParameterDTO)
End Interface

<ServiceContract()>
Public Interface ISAM01600StreamingService

    <OperationContract(Action:="GetDatabaseName", ReplyAction:="GetDatabaseName")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetDatabaseName() As Message

    <OperationContract(Action:="GetServerName", ReplyAction:="GetServerName")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetServerName() As Message

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub Dummy(ByVal poPar2 As List(Of DatabaseDTO), ByVal poPar3 As List(Of ServerDTO))
End Interface
