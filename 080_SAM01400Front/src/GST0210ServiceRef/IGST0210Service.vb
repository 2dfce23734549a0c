' Declares the client contract for a GST0210 service that combines record operations on GST0210DTO
' with two parameterless list queries. One query returns GST0210DTO entries and the other returns
' GST0210CompanyDTO entries. Every operation has a blocking form and a Begin/End pair that share
' its SOAP action. Record actions are named under the generic base contract and list actions under
' this interface, so each set must match how the server exposes it. Declared R_ServiceExceptions
' faults surface as typed fault exceptions.
Option Strict On
Option Explicit On


Namespace GST0210ServiceRef
    
    ''' <summary>
    ''' The client endpoint whose contract attribute equals this ConfigurationName supplies the
    ''' binding and address for a configuration-built proxy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GST0210ServiceRef.IGST0210Service")>  _
    Public Interface IGST0210Service
        
        ''' <summary>
        ''' The fault action is one constant string split with &amp; across lines, and its text must
        ''' match what the server sends.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_GetRecordR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GST0210DTO) As GST0210DTO
        
        ''' <summary>
        ''' Returns immediately with an IAsyncResult that must later go to EndSvc_R_GetRecord.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GST0210DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks if the call is unfinished, then returns the deserialized record or rethrows its
        ''' error.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GST0210DTO
        
        ''' <summary>
        ''' The eCRUDMode value travels with the entity, so one operation serves every save mode,
        ''' and the reply is a separate DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GST0210DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GST0210DTO
        
        ''' <summary>
        ''' Carries the same action as Svc_R_Save, so WCF treats the two as one operation on the
        ''' wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GST0210DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Yields the saved DTO from the matching Begin call, or the exception the save produced.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GST0210DTO
        
        ''' <summary>
        ''' No value comes back, so a failed delete is visible only as an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_DeleteR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GST0210DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GST0210DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must be called even though it returns nothing, because it is where the delete's error
        ''' surfaces.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Takes no arguments, so which entries come back is decided entirely on the server. The
        ''' reply is a new List of GST0210DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST0210Service/svcGetCompanyExceptionList", ReplyAction:="http://tempuri.org/IGST0210Service/svcGetCompanyExceptionListResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGST0210Service/svcGetCompanyExceptionListR_ServiceExceptions"& _ 
            "Fault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function svcGetCompanyExceptionList() As System.Collections.Generic.List(Of GST0210DTO)
        
        ''' <summary>
        ''' Its action matches svcGetCompanyExceptionList, so the Begin/End pair reaches the same
        ''' server operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST0210Service/svcGetCompanyExceptionList", ReplyAction:="http://tempuri.org/IGST0210Service/svcGetCompanyExceptionListResponse")>  _
        Function BeginsvcGetCompanyExceptionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the list once the call finishes, or rethrows the fault or transport error it
        ''' hit.
        ''' </summary>
        Function EndsvcGetCompanyExceptionList(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GST0210DTO)
        
        ''' <summary>
        ''' Returns a list of a different DTO type, GST0210CompanyDTO, from the record operations.
        ''' Callers cannot treat its entries as GST0210DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGST0210Service/svcGetCompanyList", ReplyAction:="http://tempuri.org/IGST0210Service/svcGetCompanyListResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGST0210Service/svcGetCompanyListR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function svcGetCompanyList() As System.Collections.Generic.List(Of GST0210CompanyDTO)
        
        ''' <summary>
        ''' Starts svcGetCompanyList without blocking. The IAsyncResult must be passed to
        ''' EndsvcGetCompanyList.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGST0210Service/svcGetCompanyList", ReplyAction:="http://tempuri.org/IGST0210Service/svcGetCompanyListResponse")>  _
        Function BeginsvcGetCompanyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks until the list arrives, then returns it, or throws the error the call produced.
        ''' </summary>
        Function EndsvcGetCompanyList(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GST0210CompanyDTO)
    End Interface
End Namespace
