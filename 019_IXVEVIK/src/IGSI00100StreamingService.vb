Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports GSI00100Common

''' <summary>
''' The audit history (GSI00100) as its front's proxy calls it: the combos as typed items, the log as
''' chunks; Dummy only names the filter types for the contract.
''' </summary>
<ServiceContract()>
Public Interface IGSI00100StreamingService

    <OperationContract(Action:="GetCmbGroup", ReplyAction:="GetCmbGroup")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbGroup() As Message

    <OperationContract(Action:="GetCmbByField", ReplyAction:="GetCmbByField")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbByField() As Message

    <OperationContract(Action:="GetCmbUser", ReplyAction:="GetCmbUser")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbUser() As Message

    <OperationContract(Action:="GetCmbProgram", ReplyAction:="GetCmbProgram")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbProgram() As Message

    <OperationContract(Action:="GetAuditHistory", ReplyAction:="GetAuditHistory")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetAuditHistory() As Message

    <OperationContract(Action:="GetAuditHistoryByPK", ReplyAction:="GetAuditHistoryByPK")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetAuditHistoryByPK() As Message

    <OperationContract(Action:="Dummy", ReplyAction:="Dummy")>
    Sub Dummy(ByVal poPar As List(Of CmbDTO), ByVal poPar2 As List(Of ParameterDTO))

End Interface
