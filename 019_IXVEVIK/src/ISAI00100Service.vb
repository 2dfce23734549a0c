Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports SAI00100Back

''' <summary>
''' Contracts of SAI00100 (history inquiry), written from the front's proxies.
''' </summary>
<ServiceContract()>
Public Interface ISAI00100Service

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCountHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String) As Integer

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub DeleteHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String)
End Interface

''' <summary>
''' The history search (context CCOMPANY_ID, CPROGRAM_ID, CUSER_ID, CACTION) as Byte() chunks of SAI00100DTO, and the filter combos as XML CmbDTO rows.
''' </summary>
<ServiceContract()>
Public Interface ISAI00100StreamingService

    <OperationContract(Action:="GetHistory", ReplyAction:="GetHistory")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetHistory() As Message

    <OperationContract(Action:="GetCmbProgram", ReplyAction:="GetCmbProgram")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbProgram() As Message

    <OperationContract(Action:="GetCmbUser", ReplyAction:="GetCmbUser")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbUser() As Message

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub Dummy(ByVal poPar1 As List(Of CmbDTO))
End Interface
