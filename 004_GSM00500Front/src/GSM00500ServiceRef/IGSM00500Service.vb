Option Strict On
Option Explicit On

Namespace GSM00500ServiceRef

    ''' <summary>Contract of the client, written from the server's IGSM00500Service (same operations and actions).</summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM00500ServiceRef.IGSM00500Service")>  _
    Public Interface IGSM00500Service
        ''' <summary>
        ''' Declares each call the client can make to the GSM00500 service, as a blocking form plus
        ''' a Begin/End pair that shares its Action, which WCF treats as one operation on the wire.
        ''' The first three operations use actions under R_IServicebaseOf_GSM00500DTO, and the rest
        ''' use actions under IGSM00500Service. Each string must equal the server's, because the
        ''' server dispatches on the Action header. Every blocking form declares R_ServiceExceptions
        ''' as its fault, which reaches the caller as a FaultException of that type. Each Begin must
        ''' be finished by its End with the same IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM00500DTO) As GSM00500DTO

        ''' <summary>
        ''' AsyncPattern marks this as the start half of Svc_R_GetRecord. The callback fires when
        ''' the reply arrives, and asyncState returns through the IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Carries no attribute, because WCF pairs an End method with its Begin by name. It blocks
        ''' until the reply is in, then returns the DTO or throws.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM00500DTO
        ''' <summary>
        ''' poCRUDMode goes to the server with the entity. The reply is a new GSM00500DTO, and
        ''' poEntity itself is not changed by the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSM00500DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM00500DTO

        ''' <summary>
        ''' The same Action as Svc_R_Save, so this pair sends the same message as the blocking call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM00500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginSvc_R_Save, not one from another call.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM00500DTO
        ''' <summary>
        ''' A Sub without IsOneWay is still request-reply, so the caller waits for an empty reply
        ''' and a server fault is still thrown here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM00500DTO)

        ''' <summary>
        ''' Shares the delete Action above. The callback signals completion, but it carries no
        ''' result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM00500DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns nothing. Calling it is still how a failed delete shows up, as an exception.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        ''' <summary>
        ''' The Action sits under IGSM00500Service rather than the generic base. The Integer reply
        ''' is whatever the server computes for poParam.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM00500Service/CheckLevelChild", ReplyAction:="http://tempuri.org/IGSM00500Service/CheckLevelChildResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500Service/CheckLevelChildR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckLevelChild(ByVal poParam As GSM00500DTO) As Integer

        ''' <summary>
        ''' Only poParam is sent; callback and asyncState stay on the client.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/IGSM00500Service/CheckLevelChild", ReplyAction:="http://tempuri.org/IGSM00500Service/CheckLevelChildResponse")>  _
        Function BeginCheckLevelChild(ByVal poParam As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Blocks until the Integer reply is in, or throws the declared fault.
        ''' </summary>
        Function EndCheckLevelChild(ByVal result As System.IAsyncResult) As Integer
        ''' <summary>
        ''' The reply is a separate GSM00500DTO, so any change the server makes shows only in the
        ''' returned object, never in poParam.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM00500Service/ActivateProcess", ReplyAction:="http://tempuri.org/IGSM00500Service/ActivateProcessResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500Service/ActivateProcessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function ActivateProcess(ByVal poParam As GSM00500DTO) As GSM00500DTO

        ''' <summary>
        ''' Starts ActivateProcess without blocking. The result is only available through
        ''' EndActivateProcess.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/IGSM00500Service/ActivateProcess", ReplyAction:="http://tempuri.org/IGSM00500Service/ActivateProcessResponse")>  _
        Function BeginActivateProcess(ByVal poParam As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the server's DTO for the activation, or throws if the server faulted.
        ''' </summary>
        Function EndActivateProcess(ByVal result As System.IAsyncResult) As GSM00500DTO
        ''' <summary>
        ''' Takes plain strings rather than a DTO. With no return value, success means only that no
        ''' fault came back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM00500Service/InitializeDepartment", ReplyAction:="http://tempuri.org/IGSM00500Service/InitializeDepartmentResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500Service/InitializeDepartmentR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub InitializeDepartment(ByVal pcCompId As String, ByVal pcUserId As String)

        ''' <summary>
        ''' The two strings come before callback and asyncState, in the same order as the blocking
        ''' form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/IGSM00500Service/InitializeDepartment", ReplyAction:="http://tempuri.org/IGSM00500Service/InitializeDepartmentResponse")>  _
        Function BeginInitializeDepartment(ByVal pcCompId As String, ByVal pcUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Completes InitializeDepartment. A fault from the server is rethrown here rather than in
        ''' the Begin call.
        ''' </summary>
        Sub EndInitializeDepartment(ByVal result As System.IAsyncResult)
        ''' <summary>
        ''' A Boolean reply for one company id. A server error arrives as a fault, not as False.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM00500Service/CheckLoad", ReplyAction:="http://tempuri.org/IGSM00500Service/CheckLoadResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500Service/CheckLoadR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckLoad(ByVal pcCompId As String) As Boolean

        ''' <summary>
        ''' Sends only pcCompId. The Boolean reply is read later through EndCheckLoad.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/IGSM00500Service/CheckLoad", ReplyAction:="http://tempuri.org/IGSM00500Service/CheckLoadResponse")>  _
        Function BeginCheckLoad(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the server's Boolean once the reply is in.
        ''' </summary>
        Function EndCheckLoad(ByVal result As System.IAsyncResult) As Boolean
        ''' <summary>
        ''' The method name repeats the server's operation name, but the wire uses only the Action
        ''' string, so renaming the method is harmless if Action stays unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM00500Service/RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT", ReplyAction:="http://tempuri.org/IGSM00500Service/RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM00500Service/RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal poParam As GSM00500DTO) As GSM00500DTO

        ''' <summary>
        ''' Starts the move request with poParam. The callback fires when the reply arrives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/IGSM00500Service/RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT", ReplyAction:="http://tempuri.org/IGSM00500Service/RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTResponse")>  _
        Function BeginRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal poParam As GSM00500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns the DTO that the server sent back for the move, separate from the poParam passed
        ''' to the Begin call.
        ''' </summary>
        Function EndRSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal result As System.IAsyncResult) As GSM00500DTO
    End Interface

End Namespace
