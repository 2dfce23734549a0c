Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common

''' <summary>
''' The changes log (GSI00200) as its front's proxy calls it; every reply is a chunked list.
''' </summary>
<ServiceContract()>
Public Interface IGSI00200StreamingService

    <OperationContract(Action:="getListCombo", ReplyAction:="getListCombo")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getListCombo() As Message

    <OperationContract(Action:="getGridList", ReplyAction:="getGridList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getGridList() As Message

    <OperationContract(Action:="getGridByReference", ReplyAction:="getGridByReference")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getGridByReference() As Message

End Interface
