' Declares the WCF contract for two history operations, a count and a delete, each keyed by
' company id, time range, user id and program strings. Each operation appears twice: as a blocking
' call, and as a Begin/End pair in the IAsyncResult pattern that shares the same Action and
' ReplyAction. Because the actions match, both forms map to one operation on the wire.
Option Strict On
Option Explicit On


Namespace SAI00100ServiceRef
    
    ''' <summary>
    ''' ConfigurationName must equal the contract attribute of the client endpoint in the
    ''' configuration file, or no endpoint is found for this contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAI00100ServiceRef.ISAI00100Service")>  _
    Public Interface ISAI00100Service
        
        ''' <summary>
        ''' Returns the count as an Integer. A service-side failure arrives as a fault whose detail
        ''' is R_Common.R_ServiceExceptions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAI00100Service/GetCountHistory", ReplyAction:="http://tempuri.org/ISAI00100Service/GetCountHistoryResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAI00100Service/GetCountHistoryR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCountHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String) As Integer
        
        ''' <summary>
        ''' AsyncPattern marks this as the asynchronous form of GetCountHistory. The fault contract
        ''' is declared on the synchronous form only.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAI00100Service/GetCountHistory", ReplyAction:="http://tempuri.org/ISAI00100Service/GetCountHistoryResponse")>  _
        Function BeginGetCountHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginGetCountHistory and returns the count, or rethrows the
        ''' call's failure.
        ''' </summary>
        Function EndGetCountHistory(ByVal result As System.IAsyncResult) As Integer
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAI00100Service/DeleteHistory", ReplyAction:="http://tempuri.org/ISAI00100Service/DeleteHistoryResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAI00100Service/DeleteHistoryR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub DeleteHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String)
        
        ''' <summary>
        ''' Same arguments and actions as DeleteHistory, with callback and state added at the end.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAI00100Service/DeleteHistory", ReplyAction:="http://tempuri.org/ISAI00100Service/DeleteHistoryResponse")>  _
        Function BeginDeleteHistory(ByVal pcCompanyId As String, ByVal pcTimeRange As String, ByVal pcUserId As String, ByVal pcProgram As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the delete; it has no result, so its only job is to surface any failure.
        ''' </summary>
        Sub EndDeleteHistory(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
