' WCF contract of five parameterless operations that return raw Message objects for property and
' unit combos and for transaction, tenant and working lists. Each is routed by an Action equal to
' its name.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPT00200Common

<ServiceContract()>
Public Interface IBPT00200StreamingService

    ''' <summary>
    ''' These Action names repeat across the BPT streaming contracts, which is allowed, but they
    ''' must not repeat within this one.
    ''' </summary>
    <OperationContract(Action:="getComboPropertyList", ReplyAction:="getComboPropertyList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getComboPropertyList() As Message

    <OperationContract(Action:="getComboUnitList", ReplyAction:="getComboUnitList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getComboUnitList() As Message

    <OperationContract(Action:="getTransactionList", ReplyAction:="getTransactionList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTransactionList() As Message

    <OperationContract(Action:="getTenantList", ReplyAction:="getTenantList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTenantList() As Message

    <OperationContract(Action:="getWorkingList", ReplyAction:="getWorkingList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getWorkingList() As Message

End Interface
