' WCF contract of two parameterless operations that return raw Message objects, one for a
' transaction list and one for property combo data, each dispatched by its Action name.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPM00300Common

<ServiceContract()>
Public Interface IBPM00300StreamingService
    <OperationContract(Action:="GetTransactionList", ReplyAction:="GetTransactionList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetTransactionList() As Message

    <OperationContract(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbProperty() As Message

End Interface
