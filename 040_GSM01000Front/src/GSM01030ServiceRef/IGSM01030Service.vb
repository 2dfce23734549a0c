' Declares the client WCF contract for the GSM01030 service, in the same shape as the GSM01020
' contract: each operation has a blocking method plus a Begin/End pair with an identical action,
' which WCF merges into one operation. The record operations exchange GSM01030ParamDTO under the
' base-contract action prefix, while dummy1 uses the IGSM01030Service prefix. Each End method must
' receive the IAsyncResult from its own Begin call to finish the request and surface any
' R_ServiceExceptions fault.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace GSM01030ServiceRef
    
    ''' <summary>
    ''' ConfigurationName ties this contract to its client endpoint entry, so it must stay in step
    ''' with the configuration file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01030ServiceRef.IGSM01030Service")>  _
    Public Interface IGSM01030Service
        
        ''' <summary>
        ''' Fetches a record. Request and reply are both GSM01030ParamDTO, and the returned object
        ''' is a new instance built from the reply, not the one passed in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM01030ParamDTO) As GSM01030ParamDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01030ParamDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01030ParamDTO
        
        ''' <summary>
        ''' Saves with the given eCRUDMode and returns the server's version of the entity.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSM01030ParamDTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode) As GSM01030ParamDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM01030ParamDTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01030ParamDTO
        
        ''' <summary>
        ''' Delete returns nothing but is still request-reply, so failures reach the caller as
        ''' faults.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM01030ParamDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01030ParamDTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM01030ParamDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Takes a list of GSM01030CmbDTO and returns nothing. Because it is not one-way, the
        ''' caller still waits for the server's reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01030Service/dummy1", ReplyAction:="http://tempuri.org/IGSM01030Service/dummy1Response"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01030Service/dummy1R_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub dummy1(ByVal poPar As System.Collections.Generic.List(Of GSM01030CmbDTO))
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01030Service/dummy1", ReplyAction:="http://tempuri.org/IGSM01030Service/dummy1Response")>  _
        Function Begindummy1(ByVal poPar As System.Collections.Generic.List(Of GSM01030CmbDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Enddummy1 has no result, but it must still be called to complete the call and see any
        ''' fault.
        ''' </summary>
        Sub Enddummy1(ByVal result As System.IAsyncResult)
    End Interface
    
End Namespace
