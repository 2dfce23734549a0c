' Declares the client-side WCF contracts for two remote services. The first exchanges GSM04300
' DTOs through request/reply operations. The second has operations that return raw WCF messages.
' Each operation appears as a synchronous method plus a Begin/End pair with the same Action and
' ReplyAction, so the channel treats both forms as one wire operation and a caller may use either.
' A call to a Begin method must be followed by the matching End method, given the returned
' IAsyncResult, which yields the reply or rethrows a fault. Faults are declared as
' R_ServiceExceptions so that server errors arrive typed.
Imports System.Runtime.Serialization

Namespace GSM04300RegularServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the contract name that an endpoint entry in the client configuration
    ''' must use. If it changes and the configuration does not, the proxy finds no matching
    ''' endpoint.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM04300RegularServiceRef.IGSM04300RegularService"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Interface IGSM04300RegularService
        
        ''' <summary>
        ''' The three Svc_R operations use actions rooted in R_IServicebaseOf_GSM04300ConDTO, not in
        ''' this interface's name. The server routes by the exact Action text, so these strings must
        ''' stay as they are even if the methods are renamed. The fault contract makes a server
        ''' error arrive as a FaultException of R_ServiceExceptions instead of an untyped fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_GetRecordR_ServiceExceptionsFa"& _ 
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As GSM04300ConDTO) As GSM04300ConDTO
        
        ''' <summary>
        ''' AsyncPattern marks this as the asynchronous form of Svc_R_GetRecord. It declares no
        ''' fault contract of its own because it shares the operation with the synchronous method
        ''' through the identical Action and ReplyAction. The callback runs when the call completes,
        ''' and asyncState is returned as the AsyncState of the IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As GSM04300ConDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Pass the IAsyncResult from BeginSvc_R_GetRecord. Called before completion it waits for
        ''' the reply, and it rethrows any fault the service sent.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM04300ConDTO
        
        ''' <summary>
        ''' The CRUD mode travels as a separate argument next to the entity. The saved entity comes
        ''' back as the return value rather than by updating poEntity.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As GSM04300ConDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM04300ConDTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As GSM04300ConDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the entity read from the reply. A caller holding the object it passed to
        ''' BeginSvc_R_Save must take this result to see what the service sent back.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM04300ConDTO
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_DeleteR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As GSM04300ConDTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM04300ConDTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As GSM04300ConDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Must still be called after BeginSvc_R_Delete even though it returns nothing, because a
        ''' fault from the service surfaces only here.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' GetCurrency and every operation after it in this interface use actions under
        ''' IGSM04300RegularService. It takes and returns a GSM04300DTO, and the reply is a new
        ''' object rather than poParam updated in place.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/GetCurrency", ReplyAction:="http://tempuri.org/IGSM04300RegularService/GetCurrencyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/GetCurrencyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCurrency(ByVal poParam As GSM04300DTO) As GSM04300DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/GetCurrency", ReplyAction:="http://tempuri.org/IGSM04300RegularService/GetCurrencyResponse")>  _
        Function BeginGetCurrency(ByVal poParam As GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCurrency(ByVal result As System.IAsyncResult) As GSM04300DTO
        
        ''' <summary>
        ''' The result is declared as Object, so the serializer has no type to expect from the
        ''' signature. It can read back only the types named in this ServiceKnownType list.
        ''' Deactivate, AddSRReqMaster and AddPJReqMaster carry the same twelve types in a different
        ''' order. Order has no effect, but a type missing from a list cannot be deserialized.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/Dummy", ReplyAction:="http://tempuri.org/IGSM04300RegularService/DummyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/DummyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300CopyDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300DTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_Error))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300GridHeaderDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300ConDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_Error)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300RDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_DTOBase)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ServiceExceptions)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.eCRUDMode)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ErrorDetail)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_ErrorDetail)))>  _
        Function Dummy(ByVal poParam As GSM04300GridHeaderDTO, ByVal poParam1 As GSM04300CopyDTO, ByVal poParam2 As GSM04300RDTO) As Object
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/Dummy", ReplyAction:="http://tempuri.org/IGSM04300RegularService/DummyResponse")>  _
        Function BeginDummy(ByVal poParam As GSM04300GridHeaderDTO, ByVal poParam1 As GSM04300CopyDTO, ByVal poParam2 As GSM04300RDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns Object, like the synchronous form, so the same cast applies after an
        ''' asynchronous call.
        ''' </summary>
        Function EndDummy(ByVal result As System.IAsyncResult) As Object
        
        ''' <summary>
        ''' Sends a GSM04300DTO and gets back Object, which is read using the twelve known types
        ''' declared here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/Deactivate", ReplyAction:="http://tempuri.org/IGSM04300RegularService/DeactivateResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/DeactivateR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_Error)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_ErrorDetail))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.eCRUDMode)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ErrorDetail)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300ConDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300DTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_Error))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300GridHeaderDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300RDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300CopyDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_DTOBase)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ServiceExceptions))>  _
        Function Deactivate(ByVal poParam As GSM04300DTO) As Object
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/Deactivate", ReplyAction:="http://tempuri.org/IGSM04300RegularService/DeactivateResponse")>  _
        Function BeginDeactivate(ByVal poParam As GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' As with Deactivate, the caller must check the runtime type of the returned Object before
        ''' casting it.
        ''' </summary>
        Function EndDeactivate(ByVal result As System.IAsyncResult) As Object
        
        ''' <summary>
        ''' Answers with a whole GSM04300DTO taken from the reply rather than a flag, so the caller
        ''' reads the fields it needs from that object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/CheckEnabledPrdctName", ReplyAction:="http://tempuri.org/IGSM04300RegularService/CheckEnabledPrdctNameResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/CheckEnabledPrdctNameR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckEnabledPrdctName(ByVal poParam As GSM04300DTO) As GSM04300DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/CheckEnabledPrdctName", ReplyAction:="http://tempuri.org/IGSM04300RegularService/CheckEnabledPrdctNameResponse")>  _
        Function BeginCheckEnabledPrdctName(ByVal poParam As GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCheckEnabledPrdctName(ByVal result As System.IAsyncResult) As GSM04300DTO
        
        ''' <summary>
        ''' Answers with a plain Integer. Failures are declared to arrive as an R_ServiceExceptions
        ''' fault, separate from that value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/CheckEnabledRpclmntCost", ReplyAction:="http://tempuri.org/IGSM04300RegularService/CheckEnabledRpclmntCostResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/CheckEnabledRpclmntCostR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckEnabledRpclmntCost(ByVal poParam As GSM04300DTO) As Integer
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/CheckEnabledRpclmntCost", ReplyAction:="http://tempuri.org/IGSM04300RegularService/CheckEnabledRpclmntCostResponse")>  _
        Function BeginCheckEnabledRpclmntCost(ByVal poParam As GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the same Integer as the synchronous form once the IAsyncResult from
        ''' BeginCheckEnabledRpclmntCost is passed in.
        ''' </summary>
        Function EndCheckEnabledRpclmntCost(ByVal result As System.IAsyncResult) As Integer
        
        ''' <summary>
        ''' Takes a GSM04300DTO and returns Object, covered by the same twelve known types as Dummy.
        ''' The caller must cast the result after checking its type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/AddSRReqMaster", ReplyAction:="http://tempuri.org/IGSM04300RegularService/AddSRReqMasterResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/AddSRReqMasterR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_Error))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300GridHeaderDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300DTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300ConDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300CopyDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.eCRUDMode)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ErrorDetail)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_DTOBase)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_ErrorDetail))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ServiceExceptions)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_Error)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300RDTO))>  _
        Function AddSRReqMaster(ByVal poParam As GSM04300DTO) As Object
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/AddSRReqMaster", ReplyAction:="http://tempuri.org/IGSM04300RegularService/AddSRReqMasterResponse")>  _
        Function BeginAddSRReqMaster(ByVal poParam As GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddSRReqMaster(ByVal result As System.IAsyncResult) As Object
        
        ''' <summary>
        ''' Has the same shape as AddSRReqMaster: the same parameter type, an Object result and the
        ''' same twelve known types. Only the Action strings tell the two operations apart on the
        ''' wire.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/AddPJReqMaster", ReplyAction:="http://tempuri.org/IGSM04300RegularService/AddPJReqMasterResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/AddPJReqMasterR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300ConDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300DTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.eCRUDMode)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ErrorDetail)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_ErrorDetail))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_DTOBase)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(System.Collections.Generic.List(Of R_Common.R_Error))),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300CopyDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_Error)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300GridHeaderDTO)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(R_Common.R_ServiceExceptions)),  _
         System.ServiceModel.ServiceKnownTypeAttribute(GetType(GSM04300RDTO))>  _
        Function AddPJReqMaster(ByVal poParam As GSM04300DTO) As Object
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/AddPJReqMaster", ReplyAction:="http://tempuri.org/IGSM04300RegularService/AddPJReqMasterResponse")>  _
        Function BeginAddPJReqMaster(ByVal poParam As GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndAddPJReqMaster(ByVal result As System.IAsyncResult) As Object
        
        ''' <summary>
        ''' Sends a GSM04300DTO and returns one filled from the reply. The caller must use the
        ''' returned object, since poParam is not updated.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/PrdctIdLostFocus", ReplyAction:="http://tempuri.org/IGSM04300RegularService/PrdctIdLostFocusResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/PrdctIdLostFocusR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function PrdctIdLostFocus(ByVal poParam As GSM04300DTO) As GSM04300DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/PrdctIdLostFocus", ReplyAction:="http://tempuri.org/IGSM04300RegularService/PrdctIdLostFocusResponse")>  _
        Function BeginPrdctIdLostFocus(ByVal poParam As GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndPrdctIdLostFocus(ByVal result As System.IAsyncResult) As GSM04300DTO
        
        ''' <summary>
        ''' Like CheckEnabledRpclmntCost, answers with a bare Integer, and the asynchronous pair
        ''' returns that same Integer through EndCheckJournalGroup.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM04300RegularService/CheckJournalGroup", ReplyAction:="http://tempuri.org/IGSM04300RegularService/CheckJournalGroupResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300RegularService/CheckJournalGroupR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckJournalGroup(ByVal poParam As GSM04300DTO) As Integer
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IGSM04300RegularService/CheckJournalGroup", ReplyAction:="http://tempuri.org/IGSM04300RegularService/CheckJournalGroupResponse")>  _
        Function BeginCheckJournalGroup(ByVal poParam As GSM04300DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCheckJournalGroup(ByVal result As System.IAsyncResult) As Integer
        
    End Interface
    
End Namespace

Namespace GSM04300StreamServiceRef
    
    ''' <summary>
    ''' This contract's ConfigurationName must match its own endpoint entry, which is separate from
    ''' the one for the regular service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM04300StreamServiceRef.IGSM04300StreamingService")>  _
    Public Interface IGSM04300StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are both the bare operation name instead of a namespaced URI, so
        ''' request and reply share one action string, while the fault action keeps the namespaced
        ''' form. The result is an untyped Message, so the caller reads and deserializes the body
        ''' itself. A Message body can be read only once.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetHeaderDataList", ReplyAction:="GetHeaderDataList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300StreamingService/GetHeaderDataListR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetHeaderDataList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Takes only the callback and state, matching the parameterless synchronous form, so the
        ''' request carries no arguments from the signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetHeaderDataList", ReplyAction:="GetHeaderDataList")>  _
        Function BeginGetHeaderDataList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Hands back the Message unread. The channel does no typed deserialization for this
        ''' operation.
        ''' </summary>
        Function EndGetHeaderDataList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Has the same shape as GetHeaderDataList: no parameters, a bare action string used for
        ''' both request and reply, and a raw Message result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetJrnCat", ReplyAction:="GetJrnCat"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300StreamingService/GetJrnCatR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetJrnCat() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetJrnCat", ReplyAction:="GetJrnCat")>  _
        Function BeginGetJrnCat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetJrnCat(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Also takes no parameters, so nothing in the signature selects which data comes back. The
        ''' Message result must be read by the caller like the others.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetDataReport", ReplyAction:="GetDataReport"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IGSM04300StreamingService/GetDataReportR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetDataReport() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetDataReport", ReplyAction:="GetDataReport")>  _
        Function BeginGetDataReport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' As with the other End methods here, the Message returned must be read once and then
        ''' disposed of by the caller's own handling.
        ''' </summary>
        Function EndGetDataReport(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
    End Interface
    
End Namespace
