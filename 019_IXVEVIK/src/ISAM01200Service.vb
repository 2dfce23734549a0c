Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports SAM01200Back

''' <summary>
''' What SAM01200's dialogs ask of SAM01200Service, written from the proxy of 025 (only the
''' operations the dialogs call).
''' </summary>
<ServiceContract()>
Public Interface ISAM01200Service
    ''' <summary>
    ''' Both operations take only the company id as pcCompId. That parameter name is an element of
    ''' the request body, so it must stay as the client sends it.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISAM01200Service/getSMTP", ReplyAction:="http://tempuri.org/ISAM01200Service/getSMTPResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/getSMTPR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function getSMTP(pcCompId As String) As String

    ''' <summary>
    ''' The action strings are literal, so renaming this interface or its methods leaves the wire
    ''' contract unchanged. Editing the strings themselves does change it.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISAM01200Service/GetUserCompanyCount", ReplyAction:="http://tempuri.org/ISAM01200Service/GetUserCompanyCountResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/GetUserCompanyCountR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function GetUserCompanyCount(pcCompId As String) As Integer

End Interface
