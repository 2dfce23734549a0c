' WCF contract of six parameterless operations, each returning a raw Message and dispatched by an
' Action equal to its name. They cover property, user and language lists and an activity validity
' check.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPM00100Common

<ServiceContract()>
Public Interface IBPM00100StreamingService
    <OperationContract(Action:="GET_PROPERTY_LIST", ReplyAction:="GET_PROPERTY_LIST")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GET_PROPERTY_LIST() As Message

    <OperationContract(Action:="GetList_BPM_PROPERTY_USER", ReplyAction:="GetList_BPM_PROPERTY_USER")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetList_BPM_PROPERTY_USER() As Message

    <OperationContract(Action:="GetCmbUser", ReplyAction:="GetCmbUser")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbUser() As Message

    <OperationContract(Action:="GetCmbLanguage", ReplyAction:="GetCmbLanguage")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbLanguage() As Message

    ''' <summary>
    ''' This check also returns a Message rather than a Boolean, so the caller must read its outcome
    ''' from the message body.
    ''' </summary>
    <OperationContract(Action:="Check_RSP_ACTIVITY_VALIDITY", ReplyAction:="Check_RSP_ACTIVITY_VALIDITY")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function Check_RSP_ACTIVITY_VALIDITY() As Message

    <OperationContract(Action:="GetAllUserforLinQ", ReplyAction:="GetAllUserforLinQ")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetAllUserforLinQ() As Message

End Interface
