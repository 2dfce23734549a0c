' Declares the client WCF contract for the SAM01000 service. Its first three operations read, save
' and delete an SAM01000DTO, as the platform contract does for PlatformDTO, and their Action URIs
' share a base-contract prefix. The remaining operations use the ISAM01000Service prefix instead.
' They add a parameterless list of SAM01000CmbDTO, fetching and sending a SliceDTO with a company
' id or updater name, two void saves of a whole SAM01000DTO, and a LicenseDTO lookup by company
' id. Every operation exists both as a blocking member and as a Begin/End pair sending the same
' Action, and faults arrive as R_ServiceExceptions.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports R_Common

Namespace SAM01000ServiceRef
    
    ''' <summary>
    ''' The client endpoint in configuration must name this ConfigurationName as its contract. A
    ''' channel built for it then carries every operation below over that one endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01000ServiceRef.ISAM01000Service")>  _
    Public Interface ISAM01000Service
        
        ''' <summary>
        ''' Returns a new SAM01000DTO deserialized from the reply, and changes to it do not reach
        ''' poEntity, so callers must use the returned object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_GetRecordR_ServiceExceptio"& _ 
            "nsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM01000DTO) As SAM01000DTO
        
        ''' <summary>
        ''' Shares the Action of Svc_R_GetRecord, so the service cannot tell which form was used.
        ''' The callback runs when the reply or a failure arrives, and asyncState is available again
        ''' from the IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Call it once with the IAsyncResult returned by BeginSvc_R_GetRecord. It blocks until the
        ''' reply is in and rethrows any fault, so it belongs in the callback or after waiting.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01000DTO
        
        ''' <summary>
        ''' poCRUDMode selects the kind of save on the service side. The returned DTO is the
        ''' service's version of the record after saving, not poEntity updated in place.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_SaveR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01000DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Yields the saved SAM01000DTO and raises any fault the save produced, so skipping it
        ''' loses both.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01000DTO
        
        ''' <summary>
        ''' Returns nothing, so the only sign of success is the call finishing without a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_DeleteR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM01000DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01000DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Has no result, but it must still be called to end the delete and surface any fault it
        ''' raised.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Takes no arguments and returns the whole list of SAM01000CmbDTO items in one reply. An
        ''' empty list and a null reply are separate outcomes for the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01000Service/getCmbLOB", ReplyAction:="http://tempuri.org/ISAM01000Service/getCmbLOBResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01000Service/getCmbLOBR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbLOB() As System.Collections.Generic.List(Of SAM01000CmbDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01000Service/getCmbLOB", ReplyAction:="http://tempuri.org/ISAM01000Service/getCmbLOBResponse")>  _
        Function BegingetCmbLOB(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the same list type as getCmbLOB once the reply to BegingetCmbLOB has arrived.
        ''' </summary>
        Function EndgetCmbLOB(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of SAM01000CmbDTO)
        
        ''' <summary>
        ''' Looks up by pcCompId alone and returns the data as a SliceDTO, the same type that
        ''' SliceFiles and SaveImage send.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01000Service/GetImage", ReplyAction:="http://tempuri.org/ISAM01000Service/GetImageResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01000Service/GetImageR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetImage(ByVal pcCompId As String) As SliceDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01000Service/GetImage", ReplyAction:="http://tempuri.org/ISAM01000Service/GetImageResponse")>  _
        Function BeginGetImage(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetImage(ByVal result As System.IAsyncResult) As SliceDTO
        
        ''' <summary>
        ''' Sends a SliceDTO together with pcUpdateBy. Unlike SaveImage, it carries no pcCompId
        ''' argument.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01000Service/SliceFiles", ReplyAction:="http://tempuri.org/ISAM01000Service/SliceFilesResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01000Service/SliceFilesR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub SliceFiles(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01000Service/SliceFiles", ReplyAction:="http://tempuri.org/ISAM01000Service/SliceFilesResponse")>  _
        Function BeginSliceFiles(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSliceFiles(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Sends the same pcUpdateBy and SliceDTO as SliceFiles, plus pcCompId, which is the
        ''' argument GetImage reads by.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01000Service/SaveImage", ReplyAction:="http://tempuri.org/ISAM01000Service/SaveImageResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01000Service/SaveImageR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub SaveImage(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal pcCompId As String)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01000Service/SaveImage", ReplyAction:="http://tempuri.org/ISAM01000Service/SaveImageResponse")>  _
        Function BeginSaveImage(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Has no result; calling it after BeginSaveImage completes the call and rethrows any
        ''' fault.
        ''' </summary>
        Sub EndSaveImage(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Sends a whole SAM01000DTO and returns nothing, and the service decides which of its
        ''' fields are stored.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01000Service/SaveDateTime", ReplyAction:="http://tempuri.org/ISAM01000Service/SaveDateTimeResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01000Service/SaveDateTimeR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub SaveDateTime(ByVal poNewEntity As SAM01000DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01000Service/SaveDateTime", ReplyAction:="http://tempuri.org/ISAM01000Service/SaveDateTimeResponse")>  _
        Function BeginSaveDateTime(ByVal poNewEntity As SAM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSaveDateTime(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Reads by pcCompId and returns a LicenseDTO. The blocking form holds the calling thread
        ''' until the reply or a fault arrives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01000Service/getLicenseActivation", ReplyAction:="http://tempuri.org/ISAM01000Service/getLicenseActivationResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01000Service/getLicenseActivationR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getLicenseActivation(ByVal pcCompId As String) As LicenseDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01000Service/getLicenseActivation", ReplyAction:="http://tempuri.org/ISAM01000Service/getLicenseActivationResponse")>  _
        Function BegingetLicenseActivation(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetLicenseActivation(ByVal result As System.IAsyncResult) As LicenseDTO
        
        ''' <summary>
        ''' Has the same shape as SaveDateTime: a whole SAM01000DTO goes in, nothing comes back, and
        ''' R_ServiceExceptions is raised on failure.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01000Service/SaveTimeout", ReplyAction:="http://tempuri.org/ISAM01000Service/SaveTimeoutResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01000Service/SaveTimeoutR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub SaveTimeout(ByVal poNewEntity As SAM01000DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01000Service/SaveTimeout", ReplyAction:="http://tempuri.org/ISAM01000Service/SaveTimeoutResponse")>  _
        Function BeginSaveTimeout(ByVal poNewEntity As SAM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must be called with the IAsyncResult from BeginSaveTimeout to finish the call and see
        ''' any fault.
        ''' </summary>
        Sub EndSaveTimeout(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
