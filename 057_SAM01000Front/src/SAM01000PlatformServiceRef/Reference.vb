Option Strict On
Option Explicit On


Namespace SAM01000PlatformServiceRef
    
    ''' <summary>
    ''' IExtensibleDataObject stores members the service sends that this class does not declare, and
    ''' writes them back when the object is returned. A server-side field added later therefore
    ''' survives a read-then-save round trip through this client.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(PlatformDTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization, so a
        ''' binary-serialized copy of a DTO comes back without the unknown members.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The data-contract serializer fills this during deserialization with any members it
        ''' cannot map to a declared property, and reads it back when serializing. Keeping the same
        ''' instance between a read and a save is what preserves those members. Setting it to
        ''' Nothing discards whatever unknown members were held.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' PlatformDTO is the one payload type in this client: all three operations take one, and
    ''' GetRecord and Save also return one. The serializer matches on the contract name and
    ''' namespace, not on the CLR type name, so both must equal the service's. The KnownType
    ''' attribute on R_DTOBase lets a PlatformDTO appear where the base type is declared.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PlatformDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01000Back")>  _
    Public Class PlatformDTO
        Inherits SAM01000Front.SAM01000PlatformServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Each backing field holds the value of the same-named property without the Field suffix.
        ''' The serializer reads and writes through the properties, not these fields, because only
        ''' the properties carry DataMember.
        ''' </summary>
        Private _CASSEMBLY_NAMEField As String
        
        Private _CCOMPANY_IDField As String
        
        Private _CCREATE_BYField As String
        
        ''' <summary>
        ''' This member is a String, unlike the two Date members below, so no date parsing or format
        ''' checking happens on this side.
        ''' </summary>
        Private _CDATENOWField As String
        
        Private _CPLATFORM_IDField As String
        
        Private _CPLATFORM_NAMEField As String
        
        Private _CPLATFORM_TYPEField As String
        
        Private _CPLATFORM_TYPE_NAMEField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUSER_IDField As String
        
        Private _DCREATE_DATEField As Date
        
        Private _DUPDATE_DATEField As Date
        
        ''' <summary>
        ''' A Boolean defaults to False. Because the member is always sent, an unset flag reaches
        ''' the service as an explicit False that cannot be told apart from one set on purpose.
        ''' </summary>
        Private _LVERIFICATION_SERVICEField As Boolean
        
        ''' <summary>
        ''' Every member is IsRequired, so a reply that omits any one of them fails to deserialize.
        ''' Each member is also always written, including Nothing strings. The wire name is the
        ''' property name with its leading underscore, so renaming a property changes the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CASSEMBLY_NAME() As String
            Get
                Return Me._CASSEMBLY_NAMEField
            End Get
            Set
                Me._CASSEMBLY_NAMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Order is set on any DataMember, so the serializer writes members in alphabetical
        ''' order, and the declaration order here has no effect on the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                Me._CCOMPANY_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCREATE_BY() As String
            Get
                Return Me._CCREATE_BYField
            End Get
            Set
                Me._CCREATE_BYField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because this is a String, the service receives whatever text was assigned. An empty
        ''' string and Nothing go out differently: empty as an empty element, Nothing as an explicit
        ''' nil.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDATENOW() As String
            Get
                Return Me._CDATENOWField
            End Get
            Set
                Me._CDATENOWField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _CPLATFORM_ID, like the other string members, is passed to the service as is; this type
        ''' trims, pads and validates nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPLATFORM_ID() As String
            Get
                Return Me._CPLATFORM_IDField
            End Get
            Set
                Me._CPLATFORM_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPLATFORM_NAME() As String
            Get
                Return Me._CPLATFORM_NAMEField
            End Get
            Set
                Me._CPLATFORM_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPLATFORM_TYPE() As String
            Get
                Return Me._CPLATFORM_TYPEField
            End Get
            Set
                Me._CPLATFORM_TYPEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _CPLATFORM_TYPE and _CPLATFORM_TYPE_NAME are separate members, and nothing here keeps
        ''' them consistent with each other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPLATFORM_TYPE_NAME() As String
            Get
                Return Me._CPLATFORM_TYPE_NAMEField
            End Get
            Set
                Me._CPLATFORM_TYPE_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUPDATE_BY() As String
            Get
                Return Me._CUPDATE_BYField
            End Get
            Set
                Me._CUPDATE_BYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                Me._CUSER_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Date left unset is sent as Date.MinValue rather than omitted, because the member is
        ''' required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DCREATE_DATE() As Date
            Get
                Return Me._DCREATE_DATEField
            End Get
            Set
                Me._DCREATE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DUPDATE_DATE() As Date
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LVERIFICATION_SERVICE() As Boolean
            Get
                Return Me._LVERIFICATION_SERVICEField
            End Get
            Set
                Me._LVERIFICATION_SERVICEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Svc_R_GetRecordAsync delivers its outcome through this type. ClientBase builds an
    ''' InvokeAsyncCompletedEventArgs, and OnSvc_R_GetRecordCompleted copies its results, error,
    ''' cancel flag and user state into this typed wrapper for Svc_R_GetRecordCompleted handlers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This is the array returned by OnEndSvc_R_GetRecord. It can be Nothing when the call
        ''' failed, but Result never indexes it then, because RaiseExceptionIfNecessary throws
        ''' first.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState go to the base class, which exposes them as Error,
        ''' Cancelled and UserState. Only results is kept here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO
            Get
                ' This throws if the call failed or was cancelled, so read Error and Cancelled
                ' before touching Result.
                Me.RaiseExceptionIfNecessary
                ' results holds exactly one element, the operation's return value, as packed by
                ' OnEndSvc_R_GetRecord.
                Return CType(Me.results(0),SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This type mirrors Svc_R_GetRecordCompletedEventArgs for the save operation, and its results
    ''' array is packed by OnEndSvc_R_Save.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This holds the array from OnEndSvc_R_Save and can be Nothing when the save failed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' In this code the constructor is called only from OnSvc_R_SaveCompleted, with the fields
        ''' of the posted InvokeAsyncCompletedEventArgs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO
            Get
                ' When Error is set, RaiseExceptionIfNecessary throws a TargetInvocationException
                ' whose inner exception is Error. On cancellation it throws an
                ' InvalidOperationException. A handler that reads Result without checking these
                ' first must be ready to catch them.
                Me.RaiseExceptionIfNecessary
                ' A reply whose entity is nil deserializes to Nothing without raising an
                ' exception, so a successful save can still produce a Nothing Result.
                Return CType(Me.results(0),SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each service operation is exposed in three forms: a blocking call, a Begin/End pair, and an
    ''' Async method with a matching Completed event. All three go through ClientBase's Channel,
    ''' which the base class creates on first use. In the event form, the Async method calls
    ''' InvokeAsync, which calls OnBegin and then Begin. When the reply arrives, ClientBase calls
    ''' OnEnd and then posts OnCompleted, which raises the event.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01000PlatformServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService)
        Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService
        
        ''' <summary>
        ''' Each operation has three delegates. They stay Nothing until the first Async call for
        ''' that operation, and the blocking and Begin/End forms never use them.
        ''' </summary>
        Private onBeginSvc_R_GetRecordDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_GetRecordDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' This callback receives the InvokeAsyncCompletedEventArgs as its Object state, which is
        ''' why OnSvc_R_GetRecordCompleted casts state back to that type.
        ''' </summary>
        Private onSvc_R_GetRecordCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_SaveDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_SaveDelegate As EndOperationDelegate
        
        Private onSvc_R_SaveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginSvc_R_DeleteDelegate As BeginOperationDelegate
        
        Private onEndSvc_R_DeleteDelegate As EndOperationDelegate
        
        Private onSvc_R_DeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Sub New()
            ' This takes the endpoint for this contract from the application configuration, which
            ' fails if none or several are configured.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' endpointConfigurationName picks one client endpoint by name from configuration. This
            ' avoids the failure the parameterless form hits when several endpoints share this
            ' contract.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The named endpoint supplies the binding and behaviours, and remoteAddress replaces
            ' only its address.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' This works like the String overload, but the address is given as an EndpointAddress,
            ' which can also carry identity and headers.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Nothing is read from configuration here; the caller supplies both the binding and
            ' the address in code.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of SAM01000Front.SAM01000PlatformServiceRef.Svc_R_GetRecordCompletedEventArgs)
        
        '''<remarks/>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of SAM01000Front.SAM01000PlatformServiceRef.Svc_R_SaveCompletedEventArgs)
        
        '''<remarks/>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<remarks/>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO) As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.Svc_R_GetRecord
            ' This blocks the calling thread until the service replies. On the UI thread, use
            ' Svc_R_GetRecordAsync instead.
            Return Me.Channel.Svc_R_GetRecord(poEntity)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.BeginSvc_R_GetRecord
            ' The returned IAsyncResult must later be passed to EndSvc_R_GetRecord on this client
            ' to obtain the record or the fault. callback runs when the reply arrives, without
            ' going through any synchronization context.
            Return Me.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.EndSvc_R_GetRecord
            ' If the call has not finished, this waits for it. A service fault or communication
            ' error is thrown here rather than from BeginSvc_R_GetRecord.
            Return Me.Channel.EndSvc_R_GetRecord(result)
        End Function
        
        ''' <summary>
        ''' ClientBase calls this from InvokeAsync with the array built in Svc_R_GetRecordAsync,
        ''' whose single element is the entity.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO = CType(inValues(0),SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' ClientBase calls this when the Begin call completes. If EndSvc_R_GetRecord throws,
        ''' ClientBase catches the exception and passes it to the handler as Error instead of
        ''' results.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO = Me.EndSvc_R_GetRecord(result)
            ' Wrapping the return value as element 0 is what lets
            ' Svc_R_GetRecordCompletedEventArgs.Result read it back.
            Return New Object() {retVal}
        End Function
        
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' With no handler attached the result is dropped, and so is any error. A failed call
            ' made with no subscriber goes unnoticed.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that ClientBase posts, and its
                ' Results holds the array from OnEndSvc_R_GetRecord.
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService).InvokeAsyncCompletedEventArgs)
                ' Handlers run synchronously inside this call, on the context where
                ' Svc_R_GetRecordAsync started. An exception thrown by a handler is not caught
                ' here.
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO)
            ' Passing Nothing as userState means that when several calls overlap on one client,
            ' handlers cannot tell which request a completion belongs to.
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO, ByVal userState As Object)
            ' The three delegates are created on first use and reused by every later asynchronous
            ' call on this client.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' The completion callback is posted through the context captured when this call
            ' starts. Starting it on the Windows Forms UI thread therefore raises
            ' Svc_R_GetRecordCompleted on that thread.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function Svc_R_Save(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.Svc_R_Save
            ' Like Svc_R_GetRecord, this blocks until the reply arrives. poCRUDMode travels with
            ' the entity as a second operation parameter, and the service's reply comes back as a
            ' PlatformDTO.
            Return Me.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.BeginSvc_R_Save
            ' As with BeginSvc_R_GetRecord, each call must be matched by EndSvc_R_Save with the
            ' same IAsyncResult to collect the saved entity or the fault.
            Return Me.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.EndSvc_R_Save
            ' This waits if needed and throws any fault raised by the save.
            Return Me.Channel.EndSvc_R_Save(result)
        End Function
        
        ''' <summary>
        ''' ClientBase calls this with the two-element array built in Svc_R_SaveAsync.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Index 0 holds the entity. The cast does not throw when it is Nothing, so a Nothing
            ' entity is passed on to BeginSvc_R_Save.
            Dim poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO = CType(inValues(0),SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO)
            ' The mode arrives boxed in the Object array and is unboxed here, so a value of
            ' another type throws InvalidCastException.
            Dim poCRUDMode As R_Common.eCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO = Me.EndSvc_R_Save(result)
            ' Element 0 of this array becomes Svc_R_SaveCompletedEventArgs.Result.
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' This follows the same no-subscriber rule as OnSvc_R_GetRecordCompleted; otherwise it
        ''' wraps the posted state as Svc_R_SaveCompletedEventArgs.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            ' Each operation keeps its own three delegates, so the first SaveAsync creates these
            ' even if GetRecordAsync has already run.
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            ' The order in this array must match the indexes read in OnBeginSvc_R_Save: the entity
            ' at 0, the mode at 1.
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO) Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.Svc_R_Delete
            ' This blocks until the service confirms the delete, and any fault comes back as an
            ' exception here.
            Me.Channel.Svc_R_Delete(poEntity)
        End Sub
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.BeginSvc_R_Delete
            ' Begin/End for delete follows the same pairing as the other operations.
            ' EndSvc_R_Delete returns nothing, but it must still be called to observe a fault.
            Return Me.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService.EndSvc_R_Delete
            ' In the Begin/End form, this is where a delete fault surfaces.
            Me.Channel.EndSvc_R_Delete(result)
        End Sub
        
        ''' <summary>
        ''' ClientBase passes the one-element array from Svc_R_DeleteAsync, and index 0 is the
        ''' entity to delete.
        ''' </summary>
        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO = CType(inValues(0),SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function
        
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            ' If this throws, ClientBase catches the exception and sets it as Error on the
            ' completion event. That is the only way a delete failure reaches an asynchronous
            ' caller.
            Me.EndSvc_R_Delete(result)
            ' Delete has no return value, so there are no results to carry. Its completion uses a
            ' plain AsyncCompletedEventArgs.
            Return Nothing
        End Function
        
        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000PlatformServiceRef.ISAM01000PlatformService).InvokeAsyncCompletedEventArgs)
                ' These arguments have no Result property, so nothing throws on failure. Handlers
                ' must check Error and Cancelled themselves to learn whether the delete happened.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            ' The array holds only the entity, matching index 0 in OnBeginSvc_R_Delete, and the
            ' completion event is raised on the context captured here.
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
