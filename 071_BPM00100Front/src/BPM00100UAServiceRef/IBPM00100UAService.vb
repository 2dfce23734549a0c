' Declares the client contract for the user-approval service over BPM00101DTO records: get, save
' and delete one record, plus activityApprovalLog, which sends a record and returns nothing. Every
' operation has a blocking form and a Begin/End pair with the same Action, so WCF treats them as
' one operation. The End call must receive the IAsyncResult that its own Begin returned. Every
' blocking form declares R_ServiceExceptions as a typed fault.
Option Strict On
Option Explicit On


Namespace BPM00100UAServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00100UAServiceRef.IBPM00100UAService")>  _
    Public Interface IBPM00100UAService
        
        ''' <summary>
        ''' The Action names point to a base record-service contract specialised for BPM00101DTO.
        ''' They must match the server's generic base exactly, or requests are not dispatched.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_GetRecordR_ServiceException" & _
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPM00101DTO) As BPM00101DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPM00101DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPM00101DTO
        
        ''' <summary>
        ''' The CRUD mode goes with the entity, so one operation handles each kind of save for this
        ''' DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPM00101DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPM00101DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPM00101DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPM00101DTO
        
        ''' <summary>
        ''' Delete returns no data, but the reply is still awaited, so failures come back as
        ''' R_ServiceExceptions faults.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPM00101DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPM00101DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPM00101DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' activityApprovalLog is request-reply, not one-way, even though it returns nothing. The
        ''' caller waits for completion and receives any server fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBPM00100UAService/activityApprovalLog", ReplyAction:="http://tempuri.org/IBPM00100UAService/activityApprovalLogResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00100UAService/activityApprovalLogR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub activityApprovalLog(ByVal poParam As BPM00101DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBPM00100UAService/activityApprovalLog", ReplyAction:="http://tempuri.org/IBPM00100UAService/activityApprovalLogResponse")>  _
        Function BeginactivityApprovalLog(ByVal poParam As BPM00101DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes the Begin call and rethrows any fault. It has no return value because the
        ''' operation only records data on the server.
        ''' </summary>
        Sub EndactivityApprovalLog(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
