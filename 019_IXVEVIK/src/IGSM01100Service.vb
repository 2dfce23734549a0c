Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd

''' <summary>
''' Contracts of GSM01100 (transaction codes), GSM01300 (chart of accounts) and GSB01010
''' (synchronisation), written from the proxies of 014, 009 and 035.
''' </summary>
<ServiceContract()>
Public Interface IGSM01100Service
    Inherits R_IServicebase(Of GSM01100Back.GSM01100DTO)
End Interface

''' <summary>
''' Declares streaming contracts beside the record contracts of GSM01100 and GSM01300, along with
''' the synchronisation contract of GSB01010, which does not inherit R_IServicebase. The streaming
''' operations take no parameters and return Message, each with Action and ReplyAction equal to its
''' name, while the GSB01010 operations use WCF's default action naming. Every operation listed here
''' declares R_ServiceExceptions as its fault.
''' </summary>
<ServiceContract()>
Public Interface IGSM01100StreamingService
    <OperationContract(Action:="GetCmbModule", ReplyAction:="GetCmbModule")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbModule() As Message

    <OperationContract(Action:="GetTransactionList", ReplyAction:="GetTransactionList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetTransactionList() As Message

    <OperationContract(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbProperty() As Message
End Interface

<ServiceContract()>
Public Interface IGSM01300Service
    Inherits R_IServicebase(Of GSM01300Back.GSM01300DTO)
End Interface

<ServiceContract()>
Public Interface IGSM01300StreamingService
    <OperationContract(Action:="getCoaType", ReplyAction:="getCoaType")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getCoaType() As Message

    <OperationContract(Action:="getBsIs", ReplyAction:="getBsIs")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getBsIs() As Message

    <OperationContract(Action:="getDbCr", ReplyAction:="getDbCr")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getDbCr() As Message

    <OperationContract(Action:="getCoaList", ReplyAction:="getCoaList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getCoaList() As Message

    ''' <summary>
    ''' getAvailableList and getSelectedList are separate streams, so the client fetches each one on
    ''' its own.
    ''' </summary>
    <OperationContract(Action:="getAvailableList", ReplyAction:="getAvailableList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getAvailableList() As Message

    <OperationContract(Action:="getSelectedList", ReplyAction:="getSelectedList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getSelectedList() As Message

    ''' <summary>
    ''' Report rows are streamed the same way as the lists, through a Message return.
    ''' </summary>
    <OperationContract(Action:="getReport", ReplyAction:="getReport")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getReport() As Message
End Interface

''' <summary>
''' This contract is not derived from R_IServicebase, so it offers only the two operations below,
''' with no record get, save or delete.
''' </summary>
<ServiceContract()>
Public Interface IGSB01010Service
    ''' <summary>
    ''' It takes only a company id and returns a String rather than a Boolean.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function ValidateProperty(ByVal pcCompId As String) As String

    ''' <summary>
    ''' As a Sub, it returns no result from synchronising, so only a fault reports failure.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub SynchronizeProcess(ByVal poParam As GSB01010Back.GSB01010DTO)
End Interface

<ServiceContract()>
Public Interface IGSB01010StreamingService
    <OperationContract(Action:="GetCmbDataCode", ReplyAction:="GetCmbDataCode")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbDataCode() As Message
End Interface
