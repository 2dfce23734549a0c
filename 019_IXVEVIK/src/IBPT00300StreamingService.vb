' WCF contract of five parameterless operations that return raw Message objects for property and
' unit combos and for transaction, tenant and working lists, each routed by an Action equal to its
' name.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPT00300Common

<ServiceContract()>
Public Interface IBPT00300StreamingService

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

    ''' <summary>
    ''' Message-based operations give no compile-time check of the request shape, so the client and
    ''' server must agree separately on what the message body holds.
    ''' </summary>
    <OperationContract(Action:="getWorkingList", ReplyAction:="getWorkingList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getWorkingList() As Message

End Interface
