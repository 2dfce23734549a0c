' WCF contract of three parameterless operations that return raw Message objects, two for
' combo-box data and one for an inquiry. Each is dispatched by an Action string equal to its
' method name.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPI00100Common

<ServiceContract()>
Public Interface IBPI00100StreamingService

    <OperationContract(Action:="GetCmbEFormType", ReplyAction:="GetCmbEFormType")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbEFormType() As Message

    <OperationContract(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbProperty() As Message

    <OperationContract(Action:="GenerateInquiry", ReplyAction:="GenerateInquiry")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GenerateInquiry() As Message

End Interface
