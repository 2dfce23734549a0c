' WCF contract of four parameterless operations that return raw Message objects, selected by
' Action strings that match the method names.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPI00200Common

<ServiceContract()>
Public Interface IBPI00200StreamingService

    ''' <summary>
    ''' Action values must stay unique within this contract because WCF dispatches incoming messages
    ''' by Action, although the same names repeat in other contracts.
    ''' </summary>
    <OperationContract(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbProperty() As Message

    <OperationContract(Action:="GenerateInquiry", ReplyAction:="GenerateInquiry")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GenerateInquiry() As Message

    <OperationContract(Action:="GetCmbTransactionType", ReplyAction:="GetCmbTransactionType")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbTransactionType() As Message

    <OperationContract(Action:="getTenantList", ReplyAction:="getTenantList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTenantList() As Message

End Interface
