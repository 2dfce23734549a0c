' Client-side contract types and a proxy for a service with four operations: get record, save,
' delete and check company. R_DTOBase and its two subclasses define the message shapes.
' SAM01400DTO carries a list of parameter id and value pairs and is both the request and the reply
' for get record and save. SAM01400ServiceClient forwards every call to the ClientBase channel in
' three styles: blocking, Begin/End, and event based. In the event-based path, each XxxAsync
' method packs its arguments into an object array and hands three lazily created delegates to
' InvokeAsync. The begin delegate unpacks that array, the end delegate wraps the reply into a
' result array, and the completed delegate raises the public event with args whose Result reads
' element 0.
Namespace GST0100ServiceRef

    ''' <summary>
    ''' Base of both data contracts below. The KnownType entries let the serializer accept
    ''' SAM01400DTOCollection or SAM01400DTO wherever R_DTOBase is declared. Through
    ''' IExtensibleDataObject, elements this contract does not define are kept in ExtensionData and
    ''' written back on the next send rather than dropped.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM01400DTOCollection)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM01400DTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' Excluded from the formatter serialization that the Serializable attribute enables; the
        ''' data contract serializer reaches this value only through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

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
    ''' One parameter entry, not a collection: a single id string paired with a single value string.
    ''' SAM01400DTO holds a list of these; member names on the wire match the property names,
    ''' leading underscore included.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="SAM01400DTOCollection", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01400Back"),  _
     System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM01400DTOCollection
        Inherits R_DTOBase

        Private _CPARAMETER_IDField As String

        Private _CPARAMETER_VALUEField As String

        ''' <summary>
        ''' IsRequired makes deserialization fail when an incoming message lacks this element; a
        ''' Nothing value is still written out, as a nil element, when sending.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPARAMETER_ID() As String
            Get
                Return Me._CPARAMETER_IDField
            End Get
            Set
                Me._CPARAMETER_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPARAMETER_VALUE() As String
            Get
                Return Me._CPARAMETER_VALUEField
            End Get
            Set
                Me._CPARAMETER_VALUEField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Message body for the record operations: the same shape is sent as poEntity and returned from
    ''' get record and save, so callers read results back out of the same list property.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="SAM01400DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01400Back"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class SAM01400DTO
        Inherits R_DTOBase

        ''' <summary>
        ''' Nothing until assigned, since no constructor creates the list; callers must set a list
        ''' before adding entries, and a reply may carry an empty list.
        ''' </summary>
        Private _oGST0100DTOCollectionField As System.Collections.Generic.List(Of SAM01400DTOCollection)

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _oGST0100DTOCollection() As System.Collections.Generic.List(Of SAM01400DTOCollection)
            Get
                Return Me._oGST0100DTOCollectionField
            End Get
            Set
                Me._oGST0100DTOCollectionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event args for get record completion; results is the one-element array built by
    ''' OnEndSvc_R_GetRecord, or whatever InvokeAsync passes on failure.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As SAM01400DTO
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed, so a failed call surfaces
                ' its cause here instead of at the cast below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SAM01400DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the get record args, but results comes from OnEndSvc_R_Save.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As SAM01400DTO
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the DTO that OnEndSvc_R_Save placed in its one-element array.
                Return CType(Me.results(0),SAM01400DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event args for check company; Result unboxes the Integer that OnEndCheckCompany boxed into
    ''' results(0).
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CheckCompanyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' CType unboxes the boxed Integer; it only succeeds because OnEndCheckCompany
                ' stores an Integer, not another numeric type.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Proxy over the ISAM01400Service channel. Blocking and Begin/End members call MyBase.Channel
    ''' directly. Each XxxAsync member routes through InvokeAsync and the private OnBegin, OnEnd and
    ''' OnCompleted trio for that operation, so a change to any operation's arguments must be
    ''' applied in all three styles.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01400ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service)
        Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service

        ''' <summary>
        ''' Delegate fields are Nothing until the first XxxAsync call for their operation creates
        ''' them; later calls reuse the same instances.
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

        Private onBeginCheckCompanyDelegate As BeginOperationDelegate

        Private onEndCheckCompanyDelegate As EndOperationDelegate

        Private onCheckCompanyCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Uses the endpoint configured in the application config for this contract; construction
        ''' fails if the config does not single one out.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Selects a named endpoint element from config; the overloads below also replace the
        ''' configured address or supply binding and address in code.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        '''<remarks/>
        Public Event Svc_R_GetRecordCompleted As System.EventHandler(Of Svc_R_GetRecordCompletedEventArgs)

        '''<remarks/>
        Public Event Svc_R_SaveCompleted As System.EventHandler(Of Svc_R_SaveCompletedEventArgs)

        '''<remarks/>
        Public Event Svc_R_DeleteCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)

        '''<remarks/>
        Public Event CheckCompanyCompleted As System.EventHandler(Of CheckCompanyCompletedEventArgs)

        '''<remarks/>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM01400DTO) As SAM01400DTO Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.Svc_R_GetRecord
            ' Blocks until the reply arrives; faults from the service surface here as exceptions
            ' rather than through an event.
            Return MyBase.Channel.Svc_R_GetRecord(poEntity)
        End Function

        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.BeginSvc_R_GetRecord
            Return MyBase.Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01400DTO Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.EndSvc_R_GetRecord
            Return MyBase.Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' inValues is the array built in Svc_R_GetRecordAsync, so index 0 must stay the entity.
        ''' </summary>
        Private Function OnBeginSvc_R_GetRecord(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01400DTO
            poEntity = CType(inValues(0),SAM01400DTO)
            Return Me.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the reply in a one-element array; InvokeAsync passes it on as e.Results, and
        ''' Svc_R_GetRecordCompletedEventArgs.Result reads index 0.
        ''' </summary>
        Private Function OnEndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01400DTO
            retVal = Me.EndSvc_R_GetRecord(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Receives InvokeAsync's completion args as state and converts them to the typed event
        ''' args; it runs through the SendOrPostCallback, so handlers see the synchronization
        ''' context InvokeAsync captured.
        ''' </summary>
        Private Sub OnSvc_R_GetRecordCompleted(ByVal state As Object)
            ' Svc_R_GetRecordCompletedEvent is the hidden backing field of the event and is
            ' Nothing while no handler is attached, in which case the result is discarded.
            If (Not (Me.Svc_R_GetRecordCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_GetRecordCompleted(Me, New Svc_R_GetRecordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01400DTO)
            ' Same as the two-argument overload with no user state, so handlers see e.UserState as
            ' Nothing.
            Me.Svc_R_GetRecordAsync(poEntity, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Svc_R_GetRecordAsync(ByVal poEntity As SAM01400DTO, ByVal userState As Object)
            ' Creates each delegate once per client instance so repeated calls reuse the same
            ' delegates.
            If (Me.onBeginSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onBeginSvc_R_GetRecordDelegate = AddressOf Me.OnBeginSvc_R_GetRecord
            End If
            If (Me.onEndSvc_R_GetRecordDelegate Is Nothing) Then
                Me.onEndSvc_R_GetRecordDelegate = AddressOf Me.OnEndSvc_R_GetRecord
            End If
            If (Me.onSvc_R_GetRecordCompletedDelegate Is Nothing) Then
                Me.onSvc_R_GetRecordCompletedDelegate = AddressOf Me.OnSvc_R_GetRecordCompleted
            End If
            ' The object array is the only channel from caller arguments to
            ' OnBeginSvc_R_GetRecord; its element order defines the indexes read there.
            MyBase.InvokeAsync(Me.onBeginSvc_R_GetRecordDelegate, New Object() {poEntity}, Me.onEndSvc_R_GetRecordDelegate, Me.onSvc_R_GetRecordCompletedDelegate, userState)
        End Sub

        '''<remarks/>
        Public Function Svc_R_Save(ByVal poEntity As SAM01400DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01400DTO Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.Svc_R_Save
            ' poCRUDMode is sent alongside the entity, so one operation serves the different save
            ' modes that R_Common.eCRUDMode defines.
            Return MyBase.Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM01400DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.BeginSvc_R_Save
            Return MyBase.Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01400DTO Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.EndSvc_R_Save
            Return MyBase.Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Reads entity at index 0 and mode at index 1, matching the array built in
        ''' Svc_R_SaveAsync; reordering one side without the other breaks the casts.
        ''' </summary>
        Private Function OnBeginSvc_R_Save(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01400DTO
            Dim poCRUDMode As R_Common.eCRUDMode
            poEntity = CType(inValues(0),SAM01400DTO)
            ' The mode arrives boxed in the object array and is unboxed back to the enum here.
            poCRUDMode = CType(inValues(1),R_Common.eCRUDMode)
            Return Me.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        ''' <summary>
        ''' One-element array read as results(0) by Svc_R_SaveCompletedEventArgs.Result.
        ''' </summary>
        Private Function OnEndSvc_R_Save(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As SAM01400DTO
            retVal = Me.EndSvc_R_Save(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises Svc_R_SaveCompleted only when a handler is attached; the typed args wrap
        ''' e.Results so Result can return the saved DTO.
        ''' </summary>
        Private Sub OnSvc_R_SaveCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_SaveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent Svc_R_SaveCompleted(Me, New Svc_R_SaveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01400DTO, ByVal poCRUDMode As R_Common.eCRUDMode)
            Me.Svc_R_SaveAsync(poEntity, poCRUDMode, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Svc_R_SaveAsync(ByVal poEntity As SAM01400DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal userState As Object)
            If (Me.onBeginSvc_R_SaveDelegate Is Nothing) Then
                Me.onBeginSvc_R_SaveDelegate = AddressOf Me.OnBeginSvc_R_Save
            End If
            If (Me.onEndSvc_R_SaveDelegate Is Nothing) Then
                Me.onEndSvc_R_SaveDelegate = AddressOf Me.OnEndSvc_R_Save
            End If
            If (Me.onSvc_R_SaveCompletedDelegate Is Nothing) Then
                Me.onSvc_R_SaveCompletedDelegate = AddressOf Me.OnSvc_R_SaveCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSvc_R_SaveDelegate, New Object() {poEntity, poCRUDMode}, Me.onEndSvc_R_SaveDelegate, Me.onSvc_R_SaveCompletedDelegate, userState)
        End Sub

        '''<remarks/>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM01400DTO) Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.Svc_R_Delete
            ' Delete returns no value, so the only sign of failure in the blocking call is an
            ' exception.
            MyBase.Channel.Svc_R_Delete(poEntity)
        End Sub

        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM01400DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.BeginSvc_R_Delete
            Return MyBase.Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.EndSvc_R_Delete
            MyBase.Channel.EndSvc_R_Delete(result)
        End Sub

        Private Function OnBeginSvc_R_Delete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poEntity As SAM01400DTO
            poEntity = CType(inValues(0),SAM01400DTO)
            Return Me.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns Nothing because delete has no reply, which is why the delete event uses plain
        ''' AsyncCompletedEventArgs with no Result.
        ''' </summary>
        Private Function OnEndSvc_R_Delete(ByVal result As System.IAsyncResult) As Object()
            Me.EndSvc_R_Delete(result)
            Return Nothing
        End Function

        Private Sub OnSvc_R_DeleteCompleted(ByVal state As Object)
            If (Not (Me.Svc_R_DeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service).InvokeAsyncCompletedEventArgs)
                ' Passes only error, cancelled flag and user state; handlers check e.Error
                ' themselves since no Result getter calls RaiseExceptionIfNecessary.
                RaiseEvent Svc_R_DeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01400DTO)
            Me.Svc_R_DeleteAsync(poEntity, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub Svc_R_DeleteAsync(ByVal poEntity As SAM01400DTO, ByVal userState As Object)
            If (Me.onBeginSvc_R_DeleteDelegate Is Nothing) Then
                Me.onBeginSvc_R_DeleteDelegate = AddressOf Me.OnBeginSvc_R_Delete
            End If
            If (Me.onEndSvc_R_DeleteDelegate Is Nothing) Then
                Me.onEndSvc_R_DeleteDelegate = AddressOf Me.OnEndSvc_R_Delete
            End If
            If (Me.onSvc_R_DeleteCompletedDelegate Is Nothing) Then
                Me.onSvc_R_DeleteCompletedDelegate = AddressOf Me.OnSvc_R_DeleteCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginSvc_R_DeleteDelegate, New Object() {poEntity}, Me.onEndSvc_R_DeleteDelegate, Me.onSvc_R_DeleteCompletedDelegate, userState)
        End Sub

        '''<remarks/>
        Public Function CheckCompany() As Integer Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.CheckCompany
            ' Takes no arguments and returns the service's Integer reply.
            Return MyBase.Channel.CheckCompany
        End Function

        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckCompany(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.BeginCheckCompany
            Return MyBase.Channel.BeginCheckCompany(callback, asyncState)
        End Function

        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheckCompany(ByVal result As System.IAsyncResult) As Integer Implements SAM01400Front.GST0100ServiceRef.ISAM01400Service.EndCheckCompany
            Return MyBase.Channel.EndCheckCompany(result)
        End Function

        ''' <summary>
        ''' inValues is ignored; CheckCompanyAsync passes Nothing for it because the operation has
        ''' no arguments.
        ''' </summary>
        Private Function OnBeginCheckCompany(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginCheckCompany(callback, asyncState)
        End Function

        ''' <summary>
        ''' Boxes the Integer into a one-element array; CheckCompanyCompletedEventArgs.Result
        ''' unboxes it from index 0.
        ''' </summary>
        Private Function OnEndCheckCompany(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Integer = Me.EndCheckCompany(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises CheckCompanyCompleted only when a handler is attached, wrapping the completion
        ''' details in typed args.
        ''' </summary>
        Private Sub OnCheckCompanyCompleted(ByVal state As Object)
            If (Not (Me.CheckCompanyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01400Front.GST0100ServiceRef.ISAM01400Service).InvokeAsyncCompletedEventArgs)
                RaiseEvent CheckCompanyCompleted(Me, New CheckCompanyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Overloads Sub CheckCompanyAsync()
            Me.CheckCompanyAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub CheckCompanyAsync(ByVal userState As Object)
            If (Me.onBeginCheckCompanyDelegate Is Nothing) Then
                Me.onBeginCheckCompanyDelegate = AddressOf Me.OnBeginCheckCompany
            End If
            If (Me.onEndCheckCompanyDelegate Is Nothing) Then
                Me.onEndCheckCompanyDelegate = AddressOf Me.OnEndCheckCompany
            End If
            If (Me.onCheckCompanyCompletedDelegate Is Nothing) Then
                Me.onCheckCompanyCompletedDelegate = AddressOf Me.OnCheckCompanyCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCheckCompanyDelegate, Nothing, Me.onEndCheckCompanyDelegate, Me.onCheckCompanyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
