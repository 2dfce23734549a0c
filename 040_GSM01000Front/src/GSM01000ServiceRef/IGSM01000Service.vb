' Defines the WCF contract the front end uses to call the GSM01000 service. It covers reading,
' saving and deleting a GSM01000DTO record, plus several checks keyed by a company id or by a DTO.
' Each operation appears twice: once as a blocking call, and once as a Begin/End pair with the
' same Action and ReplyAction. Both forms send the same message to one service operation, so a
' caller can choose either form. The interface holds no state; a proxy or channel built from it
' owns the connection.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GSM01000ServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the name that an endpoint's contract setting in the application
    ''' configuration must use to bind to this interface. If the interface is renamed, this string
    ''' must stay as it is, or the configuration lookup fails.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01000ServiceRef.IGSM01000Service"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface IGSM01000Service
        
        ''' <summary>
        ''' The Action string must match the one the service dispatches on, character for character,
        ''' or the call fails. The three record operations use a prefix that differs from this
        ''' interface's name, while the other operations use the interface name. The fault contract
        ''' lets the service return R_ServiceExceptions as a typed fault, which reaches the caller
        ''' as FaultException(Of R_ServiceExceptions).
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM01000DTO) As GSM01000DTO
        
        ''' <summary>
        ''' AsyncPattern marks this method and EndSvc_R_GetRecord as the asynchronous form of
        ''' Svc_R_GetRecord. It returns at once and runs callback when the reply arrives. It also
        ''' exposes asyncState as the result's AsyncState, so the callback can find its own context.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Call this once, with the IAsyncResult that BeginSvc_R_GetRecord returned. It yields the
        ''' record, or rethrows any fault or communication error from the call, and it blocks if the
        ''' reply has not arrived yet.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01000DTO
        
        ''' <summary>
        ''' poCRUDMode travels with the entity, so one operation covers every save mode. The reply
        ''' is a newly deserialized GSM01000DTO, separate from the object passed in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM01000DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM01000DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01000DTO
        
        ''' <summary>
        ''' This is declared as a Sub but is still request-reply, because IsOneWay is not set. The
        ''' caller waits for the empty reply, and a failed delete still arrives as an
        ''' R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM01000DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01000DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns nothing, but calling it is still how the caller learns whether the delete
        ''' finished or failed.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Dummy sends a list of GSM01000CmbDTO and receives nothing back. Because the list is a
        ''' parameter, that DTO type is part of this contract's serializable data.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01000Service/Dummy", ReplyAction:="http://tempuri.org/IGSM01000Service/DummyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01000Service/DummyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of GSM01000CmbDTO))
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01000Service/Dummy", ReplyAction:="http://tempuri.org/IGSM01000Service/DummyResponse")>  _
        Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of GSM01000CmbDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndDummy(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Sends a whole GSM01000DTO; the reply holds a single Boolean and nothing else.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01000Service/cekApproval", ReplyAction:="http://tempuri.org/IGSM01000Service/cekApprovalResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01000Service/cekApprovalR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekApproval(ByVal poParam As GSM01000DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01000Service/cekApproval", ReplyAction:="http://tempuri.org/IGSM01000Service/cekApprovalResponse")>  _
        Function BegincekApproval(ByVal poParam As GSM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndcekApproval(ByVal result As System.IAsyncResult) As Boolean
        
        ''' <summary>
        ''' Takes only a company id string and returns nothing. The caller can recognise success
        ''' only by the absence of a fault from this call or from EndgenerateNumbering.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01000Service/generateNumbering", ReplyAction:="http://tempuri.org/IGSM01000Service/generateNumberingResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01000Service/generateNumberingR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub generateNumbering(ByVal pcCompId As String)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01000Service/generateNumbering", ReplyAction:="http://tempuri.org/IGSM01000Service/generateNumberingResponse")>  _
        Function BegingenerateNumbering(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndgenerateNumbering(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' Keyed by the company id alone, unlike cekNumbering, which sends the full DTO.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01000Service/NumberingHasUsedInTransaction", ReplyAction:="http://tempuri.org/IGSM01000Service/NumberingHasUsedInTransactionResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01000Service/NumberingHasUsedInTransactionR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function NumberingHasUsedInTransaction(ByVal pcCompId As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01000Service/NumberingHasUsedInTransaction", ReplyAction:="http://tempuri.org/IGSM01000Service/NumberingHasUsedInTransactionResponse")>  _
        Function BeginNumberingHasUsedInTransaction(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndNumberingHasUsedInTransaction(ByVal result As System.IAsyncResult) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01000Service/cekNumbering", ReplyAction:="http://tempuri.org/IGSM01000Service/cekNumberingResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01000Service/cekNumberingR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function cekNumbering(ByVal poParam As GSM01000DTO) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01000Service/cekNumbering", ReplyAction:="http://tempuri.org/IGSM01000Service/cekNumberingResponse")>  _
        Function BegincekNumbering(ByVal poParam As GSM01000DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndcekNumbering(ByVal result As System.IAsyncResult) As Boolean
        
        ''' <summary>
        ''' The company id and transaction code travel as two separate message parameters. Their
        ''' names and order must match the service's signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01000Service/getRestrictFlag", ReplyAction:="http://tempuri.org/IGSM01000Service/getRestrictFlagResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM01000Service/getRestrictFlagR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getRestrictFlag(ByVal pcCompId As String, ByVal pcTransCd As String) As Boolean
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM01000Service/getRestrictFlag", ReplyAction:="http://tempuri.org/IGSM01000Service/getRestrictFlagResponse")>  _
        Function BegingetRestrictFlag(ByVal pcCompId As String, ByVal pcTransCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetRestrictFlag(ByVal result As System.IAsyncResult) As Boolean
        
    End Interface
    
End Namespace
