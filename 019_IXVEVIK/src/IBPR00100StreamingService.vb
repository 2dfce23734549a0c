' WCF contract of nine parameterless operations that return raw Message objects: three combo-box
' sources, a report with two subreports, and three lookup lists. Each operation is dispatched by
' an Action equal to its method name. Each one declares R_ServiceExceptions as its fault type.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports BPR00100Common

<ServiceContract()>
Public Interface IBPR00100StreamingService
    <OperationContract(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbProperty() As Message

    <OperationContract(Action:="GetCmbEFormType", ReplyAction:="GetCmbEFormType")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbEFormType() As Message

    <OperationContract(Action:="GetCmbUnitType", ReplyAction:="GetCmbUnitType")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function GetCmbUnitType() As Message

    ''' <summary>
    ''' The report and its two subreports are separate operations, so a client fetches each data set
    ''' with its own request.
    ''' </summary>
    <OperationContract(Action:="getReport", ReplyAction:="getReport")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getReport() As Message

    <OperationContract(Action:="getSubReport", ReplyAction:="getSubReport")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getSubReport() As Message

    <OperationContract(Action:="getSubReport2", ReplyAction:="getSubReport2")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getSubReport2() As Message

    ''' <summary>
    ''' Action matching is an exact string comparison, so this lower-case spelling must match what
    ''' clients send character for character.
    ''' </summary>
    <OperationContract(Action:="geteFormLookupList", ReplyAction:="geteFormLookupList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function geteFormLookupList() As Message

    <OperationContract(Action:="getUnitLookupList", ReplyAction:="getUnitLookupList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getUnitLookupList() As Message

    <OperationContract(Action:="getTenantLookupList", ReplyAction:="getTenantLookupList")>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getTenantLookupList() As Message

End Interface
