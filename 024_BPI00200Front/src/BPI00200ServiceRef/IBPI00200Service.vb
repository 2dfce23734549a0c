' Declares the client-side WCF contract for a record service that exchanges BPI00200DTO objects:
' fetch one record, save one under a given eCRUDMode, and delete one. Each operation has a
' blocking form and a Begin/End pair marked AsyncPattern. The pair uses the same Action and
' ReplyAction as the blocking form, so WCF treats it as the asynchronous form of that one
' operation, not as a separate message. Only the blocking forms carry the FaultContract, which
' lets a service-side R_ServiceExceptions reach the caller as a typed fault. Each Begin call must
' be finished by its End with the returned IAsyncResult; End gives back the DTO or rethrows the
' call's failure.
Option Strict On
Option Explicit On


Namespace BPI00200ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name that a client endpoint in configuration must use. The
    ''' Action strings below must match the service's exactly, or requests are not dispatched.
    ''' Svc_R_Save takes the mode as a separate argument, so the same DTO can be sent for different
    ''' CRUD modes. Svc_R_Delete returns nothing, and its End is a Sub that only completes or
    ''' rethrows.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPI00200ServiceRef.IBPI00200Service"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface IBPI00200Service
        
        '''<remarks/>
        <System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_GetRecordResponse")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPI00200Front.BPI00200ServiceRef.BPI00200DTO) As BPI00200Front.BPI00200ServiceRef.BPI00200DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPI00200Front.BPI00200ServiceRef.BPI00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPI00200Front.BPI00200ServiceRef.BPI00200DTO
        
        '''<remarks/>
        <System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_SaveResponse")>  _
        Function Svc_R_Save(ByVal poEntity As BPI00200Front.BPI00200ServiceRef.BPI00200DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode) As BPI00200Front.BPI00200ServiceRef.BPI00200DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPI00200Front.BPI00200ServiceRef.BPI00200DTO, ByVal poCRUDMode As Global.R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPI00200Front.BPI00200ServiceRef.BPI00200DTO
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPI00200Front.BPI00200ServiceRef.BPI00200DTO)
        
        '''<remarks/>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00200DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPI00200Front.BPI00200ServiceRef.BPI00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<remarks/>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface
    
End Namespace
