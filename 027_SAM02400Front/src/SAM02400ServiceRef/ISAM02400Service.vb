' Declares the client-side WCF contract for a service built around SAM02400DTO: fetching, saving
' and deleting a record, plus a check of an SMTP identifier that returns a string. Each operation
' appears twice, as a synchronous call and as a Begin/End pair in the asynchronous programming
' model. Both forms share one action and reply action, so either form reaches the same server
' operation. An asynchronous caller passes the IAsyncResult from a Begin method to the matching
' End method, which returns the result or surfaces any failure.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace SAM02400ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the key that a client endpoint in configuration uses to bind to this
    ''' contract, so renaming it breaks that lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM02400ServiceRef.ISAM02400Service")>  _
    Public Interface ISAM02400Service
        
        ''' <summary>
        ''' The record actions use the R_IServicebaseOf_SAM02400DTO prefix rather than this
        ''' interface's name, so they must match the server's generic base contract; the fault
        ''' contract lets R_ServiceExceptions details arrive as a typed fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_GetRecordR_ServiceExcept"& _ 
            "ionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM02400DTO) As SAM02400DTO
        
        ''' <summary>
        ''' AsyncPattern marks this as the start of the asynchronous form of Svc_R_GetRecord, and
        ''' WCF pairs it with EndSvc_R_GetRecord by name, so the two must be renamed together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginSvc_R_GetRecord and returns the fetched DTO; as the End
        ''' half of the pair, it carries no attribute of its own.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02400DTO
        
        ''' <summary>
        ''' poCRUDMode tells the server which CRUD mode applies to this save, and the DTO it returns
        ''' is the server's copy after saving.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_SaveR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM02400DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02400DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM02400DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02400DTO
        
        ''' <summary>
        ''' The synchronous delete returns nothing, so a failure shows only as an
        ''' R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_DeleteR_ServiceExcepti"& _ 
            "onsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM02400DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02400DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM02400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Mirrors the void Svc_R_Delete; calling it with the IAsyncResult from BeginSvc_R_Delete
        ''' completes the call and surfaces any fault.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Unlike the record operations, this action uses the ISAM02400Service prefix, so it
        ''' belongs to this contract itself; what the returned string means is decided by the
        ''' server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM02400Service/CheckSMTPId", ReplyAction:="http://tempuri.org/ISAM02400Service/CheckSMTPIdResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02400Service/CheckSMTPIdR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckSMTPId(ByVal pcSMTPId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM02400Service/CheckSMTPId", ReplyAction:="http://tempuri.org/ISAM02400Service/CheckSMTPIdResponse")>  _
        Function BeginCheckSMTPId(ByVal pcSMTPId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Given the IAsyncResult from BeginCheckSMTPId, returns the same string that CheckSMTPId
        ''' would return.
        ''' </summary>
        Function EndCheckSMTPId(ByVal result As System.IAsyncResult) As String
    End Interface
    
End Namespace
