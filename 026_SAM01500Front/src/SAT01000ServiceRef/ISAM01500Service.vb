' Declares the client-side contract for SAM01500DTO records. It has three operations: fetch one
' record, save one under a CRUD mode, and delete one. Each operation appears twice, as a blocking
' call and as a Begin/End pair, and the pair reuses the blocking call's Action and ReplyAction so
' both map onto the same message exchange. Only the blocking members carry a FaultContract naming
' R_Common.R_ServiceExceptions, so server failures can come back as that typed fault.
' SAM01500ServiceClient implements this interface by forwarding each member to its channel.
Option Strict Off
Option Explicit On

Imports R_Common
Imports R_FrontEnd

Namespace SAT01000ServiceRef
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAT01000ServiceRef.ISAM01500Service")>  _
    Public Interface ISAM01500Service

        ''' <summary>
        ''' The entity is sent as the lookup input, and the result is whatever SAM01500DTO the reply
        ''' message carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_GetRecordR_ServiceE"& _
                "xceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM01500DTO) As SAM01500DTO

        ''' <summary>
        ''' AsyncPattern marks this as the start half of the GetRecord exchange. The returned
        ''' IAsyncResult must be passed to EndSvc_R_GetRecord to get the record or to see any fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Has no attribute of its own because it is bound to BeginSvc_R_GetRecord through the
        ''' AsyncPattern pairing.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01500DTO

        ''' <summary>
        ''' poCRUDMode travels in the same request message as the entity, and the reply DTO is
        ''' returned to the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_SaveR_ServiceExcep"& _
                "tionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM01500DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01500DTO

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM01500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01500DTO

        ''' <summary>
        ''' Declared as a Sub but still has a ReplyAction, so the call waits for a reply and a fault
        ''' can surface even though no value comes back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_DeleteR_Service"& _
                "ExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM01500DTO)

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01500DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM01500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns nothing, but calling it completes the exchange and rethrows any fault from the
        ''' delete.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface

End Namespace
