' Defines the WCF contract the front end uses for the GSM01010 service. It offers the same get,
' save and delete operations on a GSM01010DTO, two lookups that return lists of GSM01010CmbDTO,
' and three checks that answer with a Boolean. Every operation comes both as a blocking method and
' as a Begin/End pair with identical Action strings. Each End method must receive the IAsyncResult
' that its own Begin returned. Every parameter except the save mode is a GSM01010DTO, so each call
' sends the whole object.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GSM01010ServiceRef
    
    ''' <summary>
    ''' The attribute order differs from the GSM01000 contract but has no effect. Binding depends
    ''' only on ConfigurationName, which the endpoint configuration must name exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01010ServiceRef.IGSM01010Service")>  _
    Public Interface IGSM01010Service
        
        ''' <summary>
        ''' As in the GSM01000 contract, the record operations share an action prefix that differs
        ''' from this interface's name, while the lookups and checks use the interface name. Each
        ''' string must match the service side, or dispatch fails.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM01010DTO) As GSM01010DTO
        
        ''' <summary>
        ''' Returns at once with an IAsyncResult, and callback runs when the reply arrives.
        ''' asyncState comes back on that result, so one callback can serve several outstanding
        ''' requests.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Faults raised by the service surface when this method is called, not from
        ''' BeginSvc_R_GetRecord.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01010DTO
        
        ''' <summary>
        ''' The save mode is sent alongside the entity. The reply is a separately deserialized
        ''' GSM01010DTO, so changes made by the service reach the caller only through the returned
        ''' object, never through the one passed in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSM01010DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM01010DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM01010DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01010DTO
        
        ''' <summary>
        ''' No result comes back, but the call is request-reply. It waits for the service and can
        ''' still end in a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM01010DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01010DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Returns whatever list the service builds from the given DTO, which may be empty.
        ''' getCmbDeptCode returns the same item type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01010Service/getCmbPeriodNo", ReplyAction:="http://tempuri.org/IGSM01010Service/getCmbPeriodNoResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01010Service/getCmbPeriodNoR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbPeriodNo(ByVal poParam As GSM01010DTO) As System.Collections.Generic.List(Of GSM01010CmbDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01010Service/getCmbPeriodNo", ReplyAction:="http://tempuri.org/IGSM01010Service/getCmbPeriodNoResponse")>  _
        Function BegingetCmbPeriodNo(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetCmbPeriodNo(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GSM01010CmbDTO)
        
        ''' <summary>
        ''' Same shape as getCmbPeriodNo: one DTO in and a list of GSM01010CmbDTO out. It has its
        ''' own Action, so the two lookups dispatch to different service methods.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01010Service/getCmbDeptCode", ReplyAction:="http://tempuri.org/IGSM01010Service/getCmbDeptCodeResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01010Service/getCmbDeptCodeR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbDeptCode(ByVal poParam As GSM01010DTO) As System.Collections.Generic.List(Of GSM01010CmbDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01010Service/getCmbDeptCode", ReplyAction:="http://tempuri.org/IGSM01010Service/getCmbDeptCodeResponse")>  _
        Function BegingetCmbDeptCode(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetCmbDeptCode(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GSM01010CmbDTO)
        
        ''' <summary>
        ''' cekPeriodNo, cekDeptMode and cekTransCode share one signature, a GSM01010DTO in and a
        ''' Boolean out, and differ only in Action. Every IAsyncResult has the same type, so the
        ''' compiler will not catch an IAsyncResult handed to the wrong End method.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01010Service/cekPeriodNo", ReplyAction:="http://tempuri.org/IGSM01010Service/cekPeriodNoResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01010Service/cekPeriodNoR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekPeriodNo(ByVal poParam As GSM01010DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01010Service/cekPeriodNo", ReplyAction:="http://tempuri.org/IGSM01010Service/cekPeriodNoResponse")>  _
        Function BegincekPeriodNo(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndcekPeriodNo(ByVal result As System.IAsyncResult) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01010Service/cekDeptMode", ReplyAction:="http://tempuri.org/IGSM01010Service/cekDeptModeResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01010Service/cekDeptModeR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekDeptMode(ByVal poParam As GSM01010DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01010Service/cekDeptMode", ReplyAction:="http://tempuri.org/IGSM01010Service/cekDeptModeResponse")>  _
        Function BegincekDeptMode(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndcekDeptMode(ByVal result As System.IAsyncResult) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01010Service/cekTransCode", ReplyAction:="http://tempuri.org/IGSM01010Service/cekTransCodeResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01010Service/cekTransCodeR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekTransCode(ByVal poParam As GSM01010DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01010Service/cekTransCode", ReplyAction:="http://tempuri.org/IGSM01010Service/cekTransCodeResponse")>  _
        Function BegincekTransCode(ByVal poParam As GSM01010DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' As with every End method here, call it once for the matching Begin to collect the
        ''' Boolean or its fault.
        ''' </summary>
        Function EndcekTransCode(ByVal result As System.IAsyncResult) As Boolean
        
    End Interface
    
End Namespace
