' Declares a service contract for three remote operations on a GSI01100DTO record: getting a
' record, saving it in a given CRUD mode, and deleting it. Each operation is declared twice, once
' as a blocking call and once as a Begin/End pair whose Action and ReplyAction match the blocking
' form, so both forms send and receive the same messages. The blocking forms declare an
' R_ServiceExceptions fault contract. A caller of the asynchronous form passes the IAsyncResult
' from Begin to the matching End to get the result or the fault.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization


Namespace GSI01100ServiceRef

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSI01100ServiceRef.IGSI01100Service")>
    Public Interface IGSI01100Service

        ''' <summary>
        ''' The reply carries a full GSI01100DTO; on a service error the call surfaces a fault whose
        ''' detail is R_ServiceExceptions rather than returning a value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_GetRecordResponse"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function Svc_R_GetRecord(ByVal poEntity As GSI01100DTO) As GSI01100DTO

        ''' <summary>
        ''' AsyncPattern marks this as the asynchronous form of Svc_R_GetRecord, and the matching
        ''' Action ties both forms to one operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_GetRecordResponse")>
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSI01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Has no attribute of its own; WCF pairs it with BegingetRecord by the End prefix and the
        ''' shared operation name.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSI01100DTO

        ''' <summary>
        ''' poCRUDMode travels with the entity, and the returned DTO is what the caller should keep
        ''' after saving.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_SaveResponse"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function Svc_R_Save(ByVal poEntity As GSI01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSI01100DTO

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_SaveResponse")>
        Function BeginSvc_R_Save(ByVal poEntity As GSI01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSI01100DTO

        ''' <summary>
        ''' This is a Sub, but the operation is not one-way because it declares a ReplyAction, so
        ''' the caller still waits for a reply and can receive the fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_DeleteResponse"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_DeleteR_ServiceExceptionsFa" &
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Sub Svc_R_Delete(ByVal poEntity As GSI01100DTO)

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSI01100DTO/Svc_R_DeleteResponse")>
        Function BeginSvc_R_Delete(ByVal poEntity As GSI01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

        ''' <summary>
        ''' Returns nothing, yet it must still be called to finish the call and to rethrow any
        ''' fault.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)

    End Interface

End Namespace
