' Declares the service contract for SAM00100DTO records: fetch, save with an R_Common.eCRUDMode,
' and delete. It also declares two checks, checkCurr and checkDel, that each send one pcCurrCode
' string and get back a Boolean. Every operation has a blocking form and a Begin/End pair marked
' AsyncPattern with the same Action, so both forms reach the same server operation. A Begin call
' must be closed by the End call with the IAsyncResult it returned, which returns the value or
' rethrows the call's failure. The record operations use action names under the
' R_IServicebaseOf_SAM00100DTO prefix, while the two checks use the ISAM00100Service prefix, and
' each name must equal the server's. Every blocking form declares R_ServiceExceptions as its fault
' type.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Runtime.Serialization


Namespace SAM0100ServiceRef
    
    ''' <summary>
    ''' ConfigurationName uses the namespace spelling SAM0100ServiceRef, not SAM00100. The contract
    ''' attribute of a configured client endpoint must use that same spelling, because a client
    ''' built by endpoint configuration name looks the endpoint up by this string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM0100ServiceRef.ISAM00100Service")>  _
    Public Interface ISAM00100Service
        
        ''' <summary>
        ''' Action and ReplyAction are matched literally against the server. A mismatch means the
        ''' request is not dispatched or the reply is refused. A server fault whose detail is
        ''' R_ServiceExceptions arrives as FaultException(Of R_ServiceExceptions), so callers can
        ''' catch it by type rather than as a general communication failure.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM00100DTO) As SAM00100DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM00100DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM00100DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM00100DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM00100DTO)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM00100Service/checkCurr", ReplyAction:="http://tempuri.org/ISAM00100Service/checkCurrResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM00100Service/checkCurrR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function checkCurr(ByVal pcCurrCode As String) As Boolean
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM00100Service/checkCurr", ReplyAction:="http://tempuri.org/ISAM00100Service/checkCurrResponse")>  _
        Function BegincheckCurr(ByVal pcCurrCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Function EndcheckCurr(ByVal result As System.IAsyncResult) As Boolean
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM00100Service/checkDel", ReplyAction:="http://tempuri.org/ISAM00100Service/checkDelResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM00100Service/checkDelR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function checkDel(ByVal pcCurrCode As String) As Boolean
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM00100Service/checkDel", ReplyAction:="http://tempuri.org/ISAM00100Service/checkDelResponse")>  _
        Function BegincheckDel(ByVal pcCurrCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Function EndcheckDel(ByVal result As System.IAsyncResult) As Boolean
    End Interface
End Namespace
