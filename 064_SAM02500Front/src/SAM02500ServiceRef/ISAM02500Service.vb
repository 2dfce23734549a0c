' Client-side WCF contract for the SAM02500 service: getting, saving and deleting a SAM02500DTO
' record, plus a Reprocess call keyed by company and email id. Each operation is declared twice:
' once as a blocking call, and once as a Begin/End pair with AsyncPattern set and the same Action
' and ReplyAction. That pairing is what lets WCF map both forms to one wire operation. Callers
' pass the IAsyncResult from a Begin method to its matching End method to get the result or the
' error.
Option Strict On
Imports System.ServiceModel

Namespace SAM02500ServiceRef
    ''' <summary>
    ''' ConfigurationName is the contract name a client endpoint in configuration must use for a
    ''' channel of this interface to be built.
    ''' </summary>
    <ServiceContractAttribute(ConfigurationName:="SAM02500ServiceRef.ISAM02500Service"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
     Public Interface ISAM02500Service

        ''' <summary>
        ''' Sends an entity and returns the entity the service replies with. A service-side failure
        ''' arrives as a fault whose detail is R_Common.R_ServiceExceptions.
        ''' </summary>
        <OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_GetRecord", _
         ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_GetRecordResponse"), _
         FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
        Function Svc_R_GetRecord(ByVal poEntity As SAM02500DTO) As SAM02500DTO

        ''' <summary>
        ''' Starts the same GetRecord operation without blocking and returns the IAsyncResult that
        ''' EndSvc_R_GetRecord needs.
        ''' </summary>
        <OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_GetRecord", _
            ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_GetRecordResponse")> _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Completes the call for the given IAsyncResult, returning the reply DTO or throwing the
        ''' error the call produced.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02500DTO

        ''' <summary>
        ''' Save carries an R_Common.eCRUDMode next to the entity so one operation serves every mode
        ''' that enum defines, and it returns the entity as the service sends it back.
        ''' </summary>
        <OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_Save", _
          ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_SaveResponse"), _
          FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
        Function Svc_R_Save(ByVal poEntity As SAM02500DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02500DTO

        ''' <summary>
        ''' Non-blocking form of Svc_R_Save, with the same entity and mode arguments.
        ''' </summary>
        <OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_Save", _
            ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_SaveResponse")> _
        Function BeginSvc_R_Save(ByVal poEntity As SAM02500DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02500DTO

        ''' <summary>
        ''' Delete has no reply value: a call that returns without a fault is the only sign of
        ''' success.
        ''' </summary>
        <OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_Delete", _
         ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_DeleteResponse"), _
         FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
        Sub Svc_R_Delete(ByVal poEntity As SAM02500DTO)

        <OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_Delete", _
            ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02500DTO/Svc_R_DeleteResponse")> _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM02500DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Even with no result, this must be called to learn whether the delete raised an error.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)

        ''' <summary>
        ''' Unlike the record operations, whose action names use the R_IServicebaseOf_SAM02500DTO
        ''' prefix, Reprocess uses this interface's own name, and the server contract must use the
        ''' same names.
        ''' </summary>
        <OperationContractAttribute(Action:="http://tempuri.org/ISAM02500Service/Reprocess", _
       ReplyAction:="http://tempuri.org/ISAM02500Service/ReprocessResponse"), _
       FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02500Service/ReprocessR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
        Sub Reprocess(ByVal pcCompanyId As String, ByVal pcEmailId As String)

        ''' <summary>
        ''' Non-blocking form of Reprocess, with the same company and email arguments.
        ''' </summary>
        <OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/ISAM02500Service/Reprocess", _
                    ReplyAction:="http://tempuri.org/ISAM02500Service/ReprocessResponse")> _
        Function BeginReprocess(ByVal pcCompanyId As String, ByVal pcEmailId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        Sub EndReprocess(ByVal result As System.IAsyncResult)

    End Interface

End Namespace
