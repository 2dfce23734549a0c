' Declares the WCF service contract that the form's base client calls for record-level get, save
' and delete on platform type DTOs. Each operation appears as a synchronous method and as a
' Begin/End pair for the asynchronous pattern, sharing the same SOAP action. Only the synchronous
' methods declare an R_ServiceExceptions fault, so server-side errors reach the client typed as
' that fault.
Imports System.Runtime.Serialization
Imports System.ServiceModel


Namespace SAM02700ServiceRef
''' <summary>
''' The configuration name links this contract to its endpoint settings; the form reaches that
''' endpoint through the relative service path it passes to the client wrapper.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM02700ServiceRef.ISAM02700Service")>  _
Public Interface ISAM02700Service
    
    ''' <summary>
    ''' Returns the full stored record for the key fields carried in the given DTO.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_GetRecordResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function Svc_R_GetRecord(ByVal poEntity As SAM02700Front.SAM02700ServiceRef.SAM02700DTO) As SAM02700Front.SAM02700ServiceRef.SAM02700DTO
    
    ''' <summary>
    ''' Uses the same action as the synchronous call, so both forms reach one server operation; the
    ''' result is collected with EndSvc_R_GetRecord.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_GetRecordResponse")>  _
    Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02700Front.SAM02700ServiceRef.SAM02700DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Takes the IAsyncResult from BeginSvc_R_GetRecord and returns the record, or raises the
    ''' call's error.
    ''' </summary>
    Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02700Front.SAM02700ServiceRef.SAM02700DTO
    
    ''' <summary>
    ''' The CRUD mode tells the server whether to insert or update, and the returned DTO holds the
    ''' record as the server saved it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_SaveResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function Svc_R_Save(ByVal poEntity As SAM02700Front.SAM02700ServiceRef.SAM02700DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02700Front.SAM02700ServiceRef.SAM02700DTO
    
    ''' <summary>
    ''' Asynchronous form of the save, carrying the same entity and mode; its result comes back
    ''' through EndSvc_R_Save.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_SaveResponse")>  _
    Function BeginSvc_R_Save(ByVal poEntity As SAM02700Front.SAM02700ServiceRef.SAM02700DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Completes a save started with BeginSvc_R_Save and returns the saved DTO.
    ''' </summary>
    Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02700Front.SAM02700ServiceRef.SAM02700DTO
    
    ''' <summary>
    ''' Returns nothing, so a failed delete shows up only as an R_ServiceExceptions fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_DeleteResponse"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Sub Svc_R_Delete(ByVal poEntity As SAM02700Front.SAM02700ServiceRef.SAM02700DTO)
    
    ''' <summary>
    ''' Starts the delete asynchronously; completion and any error surface in EndSvc_R_Delete.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_DeleteResponse")>  _
    Function BeginSvc_R_Delete(ByVal poEntity As SAM02700Front.SAM02700ServiceRef.SAM02700DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Finishes the delete; it only raises an error if one occurred.
    ''' </summary>
    Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    
End Interface
End Namespace
