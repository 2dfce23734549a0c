Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common

''' <summary>
''' The approval log (GSI01100) as its front's proxy calls it; every reply is a chunked list.
''' </summary>
<ServiceContract()>
Public Interface IGSI01100StreamingService

    <OperationContract(Action:="getComboList", ReplyAction:="getComboList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getComboList() As Message

    <OperationContract(Action:="getLogByModule", ReplyAction:="getLogByModule")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getLogByModule() As Message

    <OperationContract(Action:="getLogByReference", ReplyAction:="getLogByReference")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getLogByReference() As Message

End Interface
