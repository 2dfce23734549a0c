' A client proxy for a remote service reached through WCF. `R_DTOBase` and `SAM02100DTO` are the
' data contracts it sends and receives. `SAM02100ServiceClient` offers each service operation in
' three ways: a blocking call, a Begin/End pair, and an event-based `…Async` method. The `…Async`
' methods funnel through `ClientBase.InvokeAsync` with three cached delegates per operation, and
' the matching `…Completed` event is raised on the caller's context. The `…CompletedEventArgs`
' classes in both namespaces unwrap the one-element result array that `InvokeAsync` hands back.
Imports System.ServiceModel
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace GSM00200ServiceRef

    ''' <summary>
    ''' `KnownType(SAM02100DTO)` lets the DataContractSerializer accept a `SAM02100DTO` wherever an
    ''' `R_DTOBase` is declared, and the contract name and namespace must match the service's for
    ''' the two sides to bind.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     KnownType(GetType(SAM02100DTO)),
     DataContract(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd")>
    Public Class R_DTOBase
        Implements IExtensibleDataObject

        ''' <summary>
        ''' `NonSerialized` keeps this field out of `&lt;Serializable&gt;` (binary) formatting, so
        ''' the extension data only travels through the DataContractSerializer via the
        ''' `ExtensionData` property.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As ExtensionDataObject

        ''' <summary>
        ''' During deserialization, the DataContractSerializer stores any members the contract does
        ''' not declare here and writes them back on serialization, so a record read and then sent
        ''' back keeps fields this class does not know.
        ''' </summary>
        Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(Value As ExtensionDataObject)
                Me.extensionDataField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Contract name and namespace must equal the service's `SAM02100DTO` contract exactly, or the
    ''' members arrive unmatched and land in `ExtensionData` instead of these properties.
    ''' </summary>
    <System.Serializable(),
     DataContract(Name:="SAM02100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02100Back"),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    Public Class SAM02100DTO
        Inherits R_DTOBase

        ''' <summary>
        ''' Each backing field is exposed by the property of the same name without the `Field`
        ''' suffix, and only those properties are marked as data members.
        ''' </summary>
        Private _CCOMPANY_IDField As String
        Private _CFLAGSAVEField As String
        Private _CTEMPLATE_BODYField As String
        Private _CTEMPLATE_DESCField As String
        Private _CTEMPLATE_IDField As String
        Private _LHAVE_EMBEDDEDField As Boolean

        ''' <summary>
        ''' `IsRequired:=True` makes deserialization throw if the element is absent from the
        ''' message, and a `Nothing` string is still written out rather than skipped.
        ''' </summary>
        <DataMember(IsRequired:=True)>
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set(value As String)
                Me._CCOMPANY_IDField = value
            End Set
        End Property

        <DataMember(IsRequired:=True)>
        Public Property _CFLAGSAVE() As String
            Get
                Return Me._CFLAGSAVEField
            End Get
            Set(value As String)
                Me._CFLAGSAVEField = value
            End Set
        End Property

        <DataMember(IsRequired:=True)>
        Public Property _CTEMPLATE_BODY() As String
            Get
                Return Me._CTEMPLATE_BODYField
            End Get
            Set(value As String)
                Me._CTEMPLATE_BODYField = value
            End Set
        End Property

        <DataMember(IsRequired:=True)>
        Public Property _CTEMPLATE_DESC() As String
            Get
                Return Me._CTEMPLATE_DESCField
            End Get
            Set(value As String)
                Me._CTEMPLATE_DESCField = value
            End Set
        End Property

        <DataMember(IsRequired:=True)>
        Public Property _CTEMPLATE_ID() As String
            Get
                Return Me._CTEMPLATE_IDField
            End Get
            Set(value As String)
                Me._CTEMPLATE_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' Being required, a missing element is an error instead of silently leaving this `False`,
        ''' its default.
        ''' </summary>
        <DataMember(IsRequired:=True)>
        Public Property _LHAVE_EMBEDDED() As Boolean
            Get
                Return Me._LHAVE_EMBEDDEDField
            End Get
            Set(value As Boolean)
                Me._LHAVE_EMBEDDEDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of an event-based `Svc_R_GetRecordAsync` call to
    ''' `Svc_R_GetRecordCompleted` handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' `results` is the array built by `OnEndSvc_R_GetRecord`, so on success it holds exactly
        ''' one element, the returned DTO.
        ''' </summary>
        Public Sub New(results() As Object, exception As System.Exception, cancelled As Boolean, userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SAM02100DTO
            Get
                ' Throws if the call failed or was cancelled, so `results(0)` is only indexed
                ' after a successful call, when the array is known to exist.
                MyBase.RaiseExceptionIfNecessary()
                ' `CType` passes `Nothing` through unchanged but throws `InvalidCastException` if
                ' the element is some other type.
                Return CType(Me.results(0), SAM02100DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the GetRecord arguments; `results` comes from `OnEndSvc_R_Save`.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(results() As Object, exception As System.Exception, cancelled As Boolean, userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SAM02100DTO
            Get
                ' As with GetRecord, reading `Result` after an error or a cancellation throws
                ' instead of returning a value.
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), SAM02100DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' `ClientBase` owns the channel and its lifetime, and every operation here simply forwards to
    ''' `Channel`, which the base class creates from the endpoint configuration or binding given to
    ''' the constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class SAM02100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of ISAM02100Service)
        Implements ISAM02100Service

        ''' <summary>
        ''' These delegates are built on the first `…Async` call of each operation and reused
        ''' afterwards, so repeated calls allocate no new delegates. They are never reset.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        Private onBeginsaveDataDelegate As BeginOperationDelegate
        Private onEndsaveDataDelegate As EndOperationDelegate
        Private onsaveDataCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Uses the default endpoint configuration for the contract, which `ClientBase` looks up.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' The address given here overrides the one in the named endpoint configuration.
        ''' </summary>
        Public Sub New(endpointConfigurationName As String, remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(endpointConfigurationName As String, remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Builds the client from code alone, without reading an endpoint configuration.
        ''' </summary>
        Public Sub New(binding As System.ServiceModel.Channels.Binding, remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Raised by `OnSvc_R_GetRecordCompleted` after `Svc_R_GetRecordAsync` finishes, whether it
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)
#Region "1.BeginR_GetRecord"
        ''' <summary>
        ''' Blocks the calling thread until the service replies, and service faults surface here as
        ''' exceptions.
        ''' </summary>
        Public Function Svc_R_GetRecord(poEntity As SAM02100DTO) As SAM02100DTO Implements ISAM02100Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Function BeginSvc_R_GetRecord(poEntity As SAM02100DTO, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements ISAM02100Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Function EndSvc_R_GetRecord(result As System.IAsyncResult) As SAM02100DTO Implements ISAM02100Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' Unpacks the argument array built in `Svc_R_GetRecordAsync`, so index 0 there must be the
        ''' entity.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(poParam As Object(), callback As AsyncCallback, asyncState As Object) As IAsyncResult
            Dim loEntity As SAM02100DTO

            loEntity = CType(poParam(0), SAM02100DTO)
            Return BeginSvc_R_GetRecord(loEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the DTO in a one-element array; `InvokeAsync` passes it on as `e.Results`, which
        ''' becomes the event args' `results`.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(result As System.IAsyncResult) As Object()
            Dim loResult As SAM02100DTO
            loResult = EndSvc_R_GetRecord(result)
            Return New Object() {loResult}
        End Function

        ''' <summary>
        ''' `InvokeAsync` posts this callback through the operation context captured at the call, so
        ''' handlers run on the caller's synchronization context, such as a UI thread.
        ''' `Svc_R_GetRecordCompletedEvent` is the event's backing delegate, and the check skips
        ''' building args when no handler is attached.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(state As Object)
            Dim e As InvokeAsyncCompletedEventArgs

            If (Not Me.Svc_R_GetRecordCompletedEvent Is Nothing) Then
                e = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub Svc_R_GetRecordAsync(poEntity As SAM02100DTO)
            Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub

        ''' <summary>
        ''' `userState` is handed back unchanged in the event args, letting a caller tell apart
        ''' several calls that are in flight on the same client.
        ''' </summary>
        Public Overloads Sub Svc_R_GetRecordAsync(poEntity As SAM02100DTO, userState As Object)
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf OnBeginSvc_R_GetRecord
            End If

            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf OnEndSvc_R_GetRecord
            End If

            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf OnSvc_R_GetRecordCompleted
            End If

            ' The three delegates are begin, end and completion, in that order, and the object
            ' array is the `poParam` that `OnBeginSvc_R_GetRecord` receives.
            InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub

#End Region
        ''' <summary>
        ''' Raised by `OnSvc_R_SaveCompleted` when `Svc_R_SaveAsync` finishes.
        ''' </summary>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)
#Region "2.BeginR_Save"
        ''' <summary>
        ''' Sends the entity together with a CRUD mode, and the service returns the resulting DTO.
        ''' </summary>
        Public Function Svc_R_Save(poEntity As SAM02100DTO, poCRUDMode As R_Common.eCRUDMode) As SAM02100DTO Implements ISAM02100Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Function BeginSvc_R_Save(poEntity As SAM02100DTO, poCRUDMode As R_Common.eCRUDMode, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements ISAM02100Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Function EndSvc_R_Save(result As System.IAsyncResult) As SAM02100DTO Implements ISAM02100Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        Private Function OnBeginSvc_R_Save(poParam As Object(), callback As AsyncCallback, asyncState As Object) As IAsyncResult
            Dim loEntity As SAM02100DTO
            Dim loCRUDMode As R_Common.eCRUDMode

            loEntity = CType(poParam(0), SAM02100DTO)
            ' Unboxes the enum stored in the argument array, and index 1 matches its position in
            ' `Svc_R_SaveAsync`.
            loCRUDMode = CType(poParam(1), R_Common.eCRUDMode)
            Return BeginSvc_R_Save(loEntity, loCRUDMode, callback, asyncState)
        End Function

        Private Function OnEndSvc_R_Save(result As System.IAsyncResult) As Object()
            Dim loResult As SAM02100DTO
            ' The returned DTO becomes `results(0)` in `Svc_R_SaveCompletedEventArgs`.
            loResult = EndSvc_R_Save(result)
            Return New Object() {loResult}
        End Function

        Private Sub OnSvc_R_SaveCompleted(state As Object)
            Dim e As InvokeAsyncCompletedEventArgs

            If (Not Me.Svc_R_SaveCompletedEvent Is Nothing) Then
                e = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub Svc_R_SaveAsync(poEntity As SAM02100DTO, poCRUDMode As R_Common.eCRUDMode)
            Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub

        Public Overloads Sub Svc_R_SaveAsync(poEntity As SAM02100DTO, poCRUDMode As R_Common.eCRUDMode, userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf OnBeginSvc_R_Save
            End If

            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf OnEndSvc_R_Save
            End If

            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf OnSvc_R_SaveCompleted
            End If

            ' The entity and mode are boxed into the array in the order `OnBeginSvc_R_Save` reads
            ' them: entity at 0, mode at 1.
            InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub

#End Region
        ''' <summary>
        ''' Delete returns nothing, so its event uses plain `AsyncCompletedEventArgs` with no
        ''' `Result`.
        ''' </summary>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
#Region "3.BeginR_Delete"
        Public Sub Svc_R_Delete(poEntity As SAM02100DTO) Implements ISAM02100Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Function BeginSvc_R_Delete(poEntity As SAM02100DTO, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements ISAM02100Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Sub EndSvc_R_Delete(result As System.IAsyncResult) Implements ISAM02100Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        Private Function OnBeginSvc_R_Delete(poParam As Object(), callback As AsyncCallback, asyncState As Object) As IAsyncResult
            Dim loEntity As SAM02100DTO

            loEntity = CType(poParam(0), SAM02100DTO)
            Return BeginSvc_R_Delete(loEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Calling `EndSvc_R_Delete` is what surfaces a service fault to `InvokeAsync` as the
        ''' completion error. It returns `Nothing` because there are no results.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(result As System.IAsyncResult) As Object()
            EndSvc_R_Delete(result)
            Return Nothing
        End Function

        Private Sub OnSvc_R_DeleteCompleted(state As Object)
            Dim e As InvokeAsyncCompletedEventArgs

            If (Not Me.Svc_R_DeleteCompletedEvent Is Nothing) Then
                e = CType(state, InvokeAsyncCompletedEventArgs)
                ' `e.Results` is ignored here, since `OnEndSvc_R_Delete` supplies none.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub Svc_R_DeleteAsync(poEntity As SAM02100DTO)
            Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub

        Public Overloads Sub Svc_R_DeleteAsync(poEntity As SAM02100DTO, userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf OnBeginSvc_R_Delete
            End If

            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf OnEndSvc_R_Delete
            End If

            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf OnSvc_R_DeleteCompleted
            End If

            InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Raised by `OnsaveDataCompleted` when `saveDataAsync` finishes, carrying only the error,
        ''' cancellation flag and user state.
        ''' </summary>
        Public Event saveDataCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)

        ''' <summary>
        ''' Sends an `R_EmailEngineCommandPar` together with the DTO and returns nothing.
        ''' </summary>
        Public Sub saveData(poData As R_Common.R_EmailEngineCommandPar, poParam As SAM02100DTO) Implements ISAM02100Service.saveData
            Channel.saveData(poData, poParam)
        End Sub

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Function BeginsaveData(poData As R_Common.R_EmailEngineCommandPar, poParam As SAM02100DTO, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements ISAM02100Service.BeginsaveData
            Return Channel.BeginsaveData(poData, poParam, callback, asyncState)
        End Function

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>
        Public Sub EndsaveData(result As System.IAsyncResult) Implements ISAM02100Service.EndsaveData
            Channel.EndsaveData(result)
        End Sub

        Private Function OnBeginsaveData(poParam As Object(), callback As AsyncCallback, asyncState As Object) As IAsyncResult
            Dim loData As R_Common.R_EmailEngineCommandPar
            Dim loParam As SAM02100DTO

            ' Index 0 is the command parameter and index 1 is the DTO, the same order
            ' `saveDataAsync` builds the array in.
            loData = CType(poParam(0), R_Common.R_EmailEngineCommandPar)
            loParam = CType(poParam(1), SAM02100DTO)
            Return BeginsaveData(loData, loParam, callback, asyncState)
        End Function

        Private Function OnEndsaveData(result As IAsyncResult) As Object()
            ' Calling `EndsaveData` is needed so that a failed call reaches the completion event
            ' as `Error`. The `Nothing` return means there are no results.
            EndsaveData(result)
            Return Nothing
        End Function

        Private Sub OnsaveDataCompleted(state As Object)
            Dim e As InvokeAsyncCompletedEventArgs

            If (Not Me.saveDataCompletedEvent Is Nothing) Then
                e = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent saveDataCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub saveDataAsync(poData As R_Common.R_EmailEngineCommandPar, poParam As SAM02100DTO)
            saveDataAsync(poData, poParam, Nothing)
        End Sub

        ''' <summary>
        ''' Follows the same lazy-delegate pattern as the other `…Async` methods and then hands
        ''' everything to `InvokeAsync`.
        ''' </summary>
        Public Overloads Sub saveDataAsync(poData As R_Common.R_EmailEngineCommandPar, poParam As SAM02100DTO, userState As Object)
            If (Me.onBeginsaveDataDelegate Is Nothing) Then
                Me.onBeginsaveDataDelegate = AddressOf OnBeginsaveData
            End If

            If (Me.onEndsaveDataDelegate Is Nothing) Then
                Me.onEndsaveDataDelegate = AddressOf OnEndsaveData
            End If

            If (Me.onsaveDataCompletedDelegate Is Nothing) Then
                Me.onsaveDataCompletedDelegate = AddressOf OnsaveDataCompleted
            End If

            InvokeAsync(Me.onBeginsaveDataDelegate, New Object() {poData, poParam}, Me.onEndsaveDataDelegate, Me.onsaveDataCompletedDelegate, userState)
        End Sub

#End Region
    End Class
End Namespace

Namespace GSM00200StreamingServiceRef

    ''' <summary>
    ''' Completion args for a streaming operation whose result is a raw WCF `Message` instead of a
    ''' data contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class getTemplateListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(results() As Object, exception As System.Exception, cancelled As Boolean, userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The same `Message` instance comes back on every read of `Result`, and a WCF message body
        ''' can be consumed only once, so only one reader should read its body.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class getViewTemplateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(results() As Object, exception As System.Exception, cancelled As Boolean, userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same pattern as `getTemplateListCompletedEventArgs`. The check before indexing means an
        ''' errored or cancelled call throws here rather than returning a `Message`.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

End Namespace
