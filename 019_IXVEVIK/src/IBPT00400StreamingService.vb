' WCF contract of five parameterless operations that return raw Message objects: property, unit
' and overtime combos plus transaction and tenant lists. Each is routed by an Action equal to its
' name.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPT00400Common

<ServiceContract()>
Public Interface IBPT00400StreamingService

    <OperationContract(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getComboPropertyList() As Message

    <OperationContract(Action:="getComboUnitList", ReplyAction:="getComboUnitList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getComboUnitList() As Message

    ''' <summary>
    ''' Unlike the other BPT streaming contracts, this one adds an overtime combo and has no
    ''' working-list operation.
    ''' </summary>
    <OperationContract(Action:="getComboOvertimeList", ReplyAction:="getComboOvertimeList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getComboOvertimeList() As Message

    <OperationContract(Action:="getTransactionList", ReplyAction:="getTransactionList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTransactionList() As Message

    <OperationContract(Action:="getTenantList", ReplyAction:="getTenantList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTenantList() As Message

End Interface
