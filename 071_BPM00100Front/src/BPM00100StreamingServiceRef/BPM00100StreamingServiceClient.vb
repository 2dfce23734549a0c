' A client for a remote service that exposes six operations; none takes an argument and each
' returns its reply as a raw Message rather than typed data. Every operation can be called in
' three ways: blocking, as a Begin/End pair passed straight to the channel, or as an event-based
' Async method. The Async path goes through ClientBase.InvokeAsync in this order: it calls the
' cached OnBegin delegate, then OnEnd wraps the reply in a one-element array, then the completed
' callback turns the base-class event arguments into the operation's own event arguments and
' raises its Completed event. The only state is the set of lazily created delegates, three per
' operation.
Namespace BPM00100StreamingServiceRef
    
    ''' <summary>
    ''' Blocking calls and Begin/End calls all go through MyBase.Channel, which ClientBase builds
    ''' from the endpoint chosen in the constructor. This class only adapts those calls to the three
    ''' calling styles.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BPM00100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService)
        Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService
        
        ''' <summary>
        ''' Starts as Nothing and is set on the first GET_PROPERTY_LISTAsync call, then reused on
        ''' later calls. It adapts InvokeAsync's (inValues, callback, state) shape to the
        ''' two-argument Begin method.
        ''' </summary>
        Private onBeginGET_PROPERTY_LISTDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Calls End and returns the reply as an Object array, which InvokeAsync hands back as the
        ''' Results of its completed-event arguments.
        ''' </summary>
        Private onEndGET_PROPERTY_LISTDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' A SendOrPostCallback, because InvokeAsync posts completion through the synchronization
        ''' context it captured when the call started. With a UI context, the Completed event is
        ''' raised on that UI thread.
        ''' </summary>
        Private onGET_PROPERTY_LISTCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same three-delegate cache for GetList_BPM_PROPERTY_USER, filled the same lazy way by its
        ''' Async method.
        ''' </summary>
        Private onBeginGetList_BPM_PROPERTY_USERDelegate As BeginOperationDelegate
        
        Private onEndGetList_BPM_PROPERTY_USERDelegate As EndOperationDelegate
        
        Private onGetList_BPM_PROPERTY_USERCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cache for GetCmbUser, created on the first GetCmbUserAsync call.
        ''' </summary>
        Private onBeginGetCmbUserDelegate As BeginOperationDelegate
        
        Private onEndGetCmbUserDelegate As EndOperationDelegate
        
        Private onGetCmbUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cache for GetCmbLanguage, created on the first GetCmbLanguageAsync call.
        ''' </summary>
        Private onBeginGetCmbLanguageDelegate As BeginOperationDelegate
        
        Private onEndGetCmbLanguageDelegate As EndOperationDelegate
        
        Private onGetCmbLanguageCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cache for Check_RSP_ACTIVITY_VALIDITY, created on the first call of its Async method.
        ''' </summary>
        Private onBeginCheck_RSP_ACTIVITY_VALIDITYDelegate As BeginOperationDelegate
        
        Private onEndCheck_RSP_ACTIVITY_VALIDITYDelegate As EndOperationDelegate
        
        Private onCheck_RSP_ACTIVITY_VALIDITYCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cache for GetAllUserforLinQ, created on the first GetAllUserforLinQAsync call.
        ''' </summary>
        Private onBeginGetAllUserforLinQDelegate As BeginOperationDelegate
        
        Private onEndGetAllUserforLinQDelegate As EndOperationDelegate
        
        Private onGetAllUserforLinQCompletedDelegate As System.Threading.SendOrPostCallback
        
        '''<summary>
        '''Occurs when the GET_PROPERTY_LIST operation completes.
        '''</summary>
        Public Event GET_PROPERTY_LISTCompleted As System.EventHandler(Of GET_PROPERTY_LISTCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the GetList_BPM_PROPERTY_USER operation completes.
        '''</summary>
        Public Event GetList_BPM_PROPERTY_USERCompleted As System.EventHandler(Of GetList_BPM_PROPERTY_USERCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the GetCmbUser operation completes.
        '''</summary>
        Public Event GetCmbUserCompleted As System.EventHandler(Of GetCmbUserCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the GetCmbLanguage operation completes.
        '''</summary>
        Public Event GetCmbLanguageCompleted As System.EventHandler(Of GetCmbLanguageCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the Check_RSP_ACTIVITY_VALIDITY operation completes.
        '''</summary>
        Public Event Check_RSP_ACTIVITY_VALIDITYCompleted As System.EventHandler(Of Check_RSP_ACTIVITY_VALIDITYCompletedEventArgs)
        
        '''<summary>
        '''Occurs when the GetAllUserforLinQ operation completes.
        '''</summary>
        Public Event GetAllUserforLinQCompleted As System.EventHandler(Of GetAllUserforLinQCompletedEventArgs)
        
        ''' <summary>
        ''' Reads the endpoint for this contract from configuration. ClientBase throws unless
        ''' exactly one such endpoint is configured.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the configured endpoint element with this name; useful when several endpoints
        ''' exist for the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviors from the named configuration entry, but uses this address
        ''' string instead of the configured address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address comes as an EndpointAddress, which can also
        ''' carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the endpoint fully in code, so no configuration entry is read.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Blocks until the reply arrives. The Message returned still holds the body unread, and a
        ''' Message body can be read only once, so the caller must consume it in one pass.
        ''' </summary>
        Public Function GET_PROPERTY_LIST() As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.GET_PROPERTY_LIST
            Return MyBase.Channel.GET_PROPERTY_LIST
        End Function
        
        ''' <summary>
        ''' Passes the callback and asyncState straight to the channel. The IAsyncResult returned
        ''' must later be given to EndGET_PROPERTY_LIST.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGET_PROPERTY_LIST(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.BeginGET_PROPERTY_LIST
            Return MyBase.Channel.BeginGET_PROPERTY_LIST(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginGET_PROPERTY_LIST. Communication errors and faults from
        ''' the call surface here as exceptions.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGET_PROPERTY_LIST(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.EndGET_PROPERTY_LIST
            Return MyBase.Channel.EndGET_PROPERTY_LIST(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no arguments; GET_PROPERTY_LISTAsync
        ''' passes Nothing for it.
        ''' </summary>
        Private Function OnBeginGET_PROPERTY_LIST(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGET_PROPERTY_LIST(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 of this array is the only reply value that reaches
        ''' GET_PROPERTY_LISTCompletedEventArgs through e.Results.
        ''' </summary>
        Private Function OnEndGET_PROPERTY_LIST(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGET_PROPERTY_LIST(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the posted context. Testing the event's hidden backing field skips all work when
        ''' no handler is attached, so the reply is then dropped unread.
        ''' </summary>
        Private Sub OnGET_PROPERTY_LISTCompleted(ByVal state As Object)
            If (Not (Me.GET_PROPERTY_LISTCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync is the only caller and passes
                ' InvokeAsyncCompletedEventArgs as state. An exception thrown by OnEnd arrives
                ' here in e.Error instead of being thrown.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GET_PROPERTY_LISTCompleted(Me, New GET_PROPERTY_LISTCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as the overload below, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GET_PROPERTY_LISTAsync()
            Me.GET_PROPERTY_LISTAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the reply arrives only through GET_PROPERTY_LISTCompleted. userState
        ''' comes back unchanged as e.UserState, so callers can tell overlapping calls apart. For
        ''' example, passing "first" gives a handler e.UserState = "first".
        ''' </summary>
        Public Overloads Sub GET_PROPERTY_LISTAsync(ByVal userState As Object)
            ' Each delegate is made once and then kept in its field, so repeated calls do not
            ' allocate new delegates.
            If (Me.onBeginGET_PROPERTY_LISTDelegate Is Nothing) Then
                Me.onBeginGET_PROPERTY_LISTDelegate = AddressOf Me.OnBeginGET_PROPERTY_LIST
            End If
            If (Me.onEndGET_PROPERTY_LISTDelegate Is Nothing) Then
                Me.onEndGET_PROPERTY_LISTDelegate = AddressOf Me.OnEndGET_PROPERTY_LIST
            End If
            If (Me.onGET_PROPERTY_LISTCompletedDelegate Is Nothing) Then
                Me.onGET_PROPERTY_LISTCompletedDelegate = AddressOf Me.OnGET_PROPERTY_LISTCompleted
            End If
            ' Nothing is passed for inValues because the operation has no parameters.
            MyBase.InvokeAsync(Me.onBeginGET_PROPERTY_LISTDelegate, Nothing, Me.onEndGET_PROPERTY_LISTDelegate, Me.onGET_PROPERTY_LISTCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that returns an unread Message; like the others, its body can be read only
        ''' once.
        ''' </summary>
        Public Function GetList_BPM_PROPERTY_USER() As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.GetList_BPM_PROPERTY_USER
            Return MyBase.Channel.GetList_BPM_PROPERTY_USER
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetList_BPM_PROPERTY_USER(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.BeginGetList_BPM_PROPERTY_USER
            ' Pass-through to the channel. Pair it with EndGetList_BPM_PROPERTY_USER using the
            ' same IAsyncResult.
            Return MyBase.Channel.BeginGetList_BPM_PROPERTY_USER(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetList_BPM_PROPERTY_USER(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.EndGetList_BPM_PROPERTY_USER
            Return MyBase.Channel.EndGetList_BPM_PROPERTY_USER(result)
        End Function
        
        ''' <summary>
        ''' Adapter for InvokeAsync; inValues is unused because the operation takes no arguments.
        ''' </summary>
        Private Function OnBeginGetList_BPM_PROPERTY_USER(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetList_BPM_PROPERTY_USER(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the Message so InvokeAsync can hand it on as e.Results(0).
        ''' </summary>
        Private Function OnEndGetList_BPM_PROPERTY_USER(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetList_BPM_PROPERTY_USER(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Copies Results, Error, Cancelled and UserState into the operation's own event arguments,
        ''' and only does so when a handler is attached.
        ''' </summary>
        Private Sub OnGetList_BPM_PROPERTY_USERCompleted(ByVal state As Object)
            If (Not (Me.GetList_BPM_PROPERTY_USERCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetList_BPM_PROPERTY_USERCompleted(Me, New GetList_BPM_PROPERTY_USERCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetList_BPM_PROPERTY_USERAsync()
            Me.GetList_BPM_PROPERTY_USERAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the three delegates on the first call, then starts the call and returns without
        ''' waiting for the reply.
        ''' </summary>
        Public Overloads Sub GetList_BPM_PROPERTY_USERAsync(ByVal userState As Object)
            If (Me.onBeginGetList_BPM_PROPERTY_USERDelegate Is Nothing) Then
                Me.onBeginGetList_BPM_PROPERTY_USERDelegate = AddressOf Me.OnBeginGetList_BPM_PROPERTY_USER
            End If
            If (Me.onEndGetList_BPM_PROPERTY_USERDelegate Is Nothing) Then
                Me.onEndGetList_BPM_PROPERTY_USERDelegate = AddressOf Me.OnEndGetList_BPM_PROPERTY_USER
            End If
            If (Me.onGetList_BPM_PROPERTY_USERCompletedDelegate Is Nothing) Then
                Me.onGetList_BPM_PROPERTY_USERCompletedDelegate = AddressOf Me.OnGetList_BPM_PROPERTY_USERCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetList_BPM_PROPERTY_USERDelegate, Nothing, Me.onEndGetList_BPM_PROPERTY_USERDelegate, Me.onGetList_BPM_PROPERTY_USERCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for GetCmbUser; the caller reads the body of the Message returned.
        ''' </summary>
        Public Function GetCmbUser() As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.GetCmbUser
            Return MyBase.Channel.GetCmbUser
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.BeginGetCmbUser
            ' Begin half of the pair; the callback fires on a channel thread, not on the caller's
            ' context.
            Return MyBase.Channel.BeginGetCmbUser(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.EndGetCmbUser
            Return MyBase.Channel.EndGetCmbUser(result)
        End Function
        
        ''' <summary>
        ''' inValues is unused here, as in the other adapters.
        ''' </summary>
        Private Function OnBeginGetCmbUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbUser(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A one-element Object array, so Results(0) is the reply Message.
        ''' </summary>
        Private Function OnEndGetCmbUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' When no GetCmbUserCompleted handler exists, the result and any error are dropped without
        ''' notice.
        ''' </summary>
        Private Sub OnGetCmbUserCompleted(ByVal state As Object)
            If (Not (Me.GetCmbUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbUserCompleted(Me, New GetCmbUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbUserAsync()
            Me.GetCmbUserAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' For example, GetCmbUserAsync("cmb") raises GetCmbUserCompleted with e.UserState = "cmb"
        ''' once the reply is back.
        ''' </summary>
        Public Overloads Sub GetCmbUserAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbUserDelegate Is Nothing) Then
                Me.onBeginGetCmbUserDelegate = AddressOf Me.OnBeginGetCmbUser
            End If
            If (Me.onEndGetCmbUserDelegate Is Nothing) Then
                Me.onEndGetCmbUserDelegate = AddressOf Me.OnEndGetCmbUser
            End If
            If (Me.onGetCmbUserCompletedDelegate Is Nothing) Then
                Me.onGetCmbUserCompletedDelegate = AddressOf Me.OnGetCmbUserCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbUserDelegate, Nothing, Me.onEndGetCmbUserDelegate, Me.onGetCmbUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for GetCmbLanguage; it returns the raw reply Message.
        ''' </summary>
        Public Function GetCmbLanguage() As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.GetCmbLanguage
            Return MyBase.Channel.GetCmbLanguage
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetCmbLanguage(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.BeginGetCmbLanguage
            ' Pass-through; End must get this IAsyncResult back.
            Return MyBase.Channel.BeginGetCmbLanguage(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetCmbLanguage(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.EndGetCmbLanguage
            Return MyBase.Channel.EndGetCmbLanguage(result)
        End Function
        
        Private Function OnBeginGetCmbLanguage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetCmbLanguage(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the reply for InvokeAsync, as the other OnEnd adapters do.
        ''' </summary>
        Private Function OnEndGetCmbLanguage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetCmbLanguage(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raised through the context captured at the call's start, so UI handlers can touch
        ''' controls directly.
        ''' </summary>
        Private Sub OnGetCmbLanguageCompleted(ByVal state As Object)
            If (Not (Me.GetCmbLanguageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetCmbLanguageCompleted(Me, New GetCmbLanguageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetCmbLanguageAsync()
            Me.GetCmbLanguageAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup; the no-argument overload above sends Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCmbLanguageAsync(ByVal userState As Object)
            If (Me.onBeginGetCmbLanguageDelegate Is Nothing) Then
                Me.onBeginGetCmbLanguageDelegate = AddressOf Me.OnBeginGetCmbLanguage
            End If
            If (Me.onEndGetCmbLanguageDelegate Is Nothing) Then
                Me.onEndGetCmbLanguageDelegate = AddressOf Me.OnEndGetCmbLanguage
            End If
            If (Me.onGetCmbLanguageCompletedDelegate Is Nothing) Then
                Me.onGetCmbLanguageCompletedDelegate = AddressOf Me.OnGetCmbLanguageCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetCmbLanguageDelegate, Nothing, Me.onEndGetCmbLanguageDelegate, Me.onGetCmbLanguageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for Check_RSP_ACTIVITY_VALIDITY; any result of the check is inside the
        ''' Message body, not in a typed return value.
        ''' </summary>
        Public Function Check_RSP_ACTIVITY_VALIDITY() As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.Check_RSP_ACTIVITY_VALIDITY
            Return MyBase.Channel.Check_RSP_ACTIVITY_VALIDITY
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheck_RSP_ACTIVITY_VALIDITY(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.BeginCheck_RSP_ACTIVITY_VALIDITY
            ' Pass-through to the channel's Begin method.
            Return MyBase.Channel.BeginCheck_RSP_ACTIVITY_VALIDITY(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCheck_RSP_ACTIVITY_VALIDITY(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.EndCheck_RSP_ACTIVITY_VALIDITY
            Return MyBase.Channel.EndCheck_RSP_ACTIVITY_VALIDITY(result)
        End Function
        
        ''' <summary>
        ''' Adapter from InvokeAsync's delegate signature to BeginCheck_RSP_ACTIVITY_VALIDITY.
        ''' </summary>
        Private Function OnBeginCheck_RSP_ACTIVITY_VALIDITY(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginCheck_RSP_ACTIVITY_VALIDITY(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Exceptions from End propagate into InvokeAsync, which reports them through e.Error.
        ''' </summary>
        Private Function OnEndCheck_RSP_ACTIVITY_VALIDITY(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndCheck_RSP_ACTIVITY_VALIDITY(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds Check_RSP_ACTIVITY_VALIDITYCompletedEventArgs from the base arguments, only when
        ''' a handler is subscribed.
        ''' </summary>
        Private Sub OnCheck_RSP_ACTIVITY_VALIDITYCompleted(ByVal state As Object)
            If (Not (Me.Check_RSP_ACTIVITY_VALIDITYCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent Check_RSP_ACTIVITY_VALIDITYCompleted(Me, New Check_RSP_ACTIVITY_VALIDITYCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub Check_RSP_ACTIVITY_VALIDITYAsync()
            Me.Check_RSP_ACTIVITY_VALIDITYAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its delegates on first use, then starts the asynchronous call.
        ''' </summary>
        Public Overloads Sub Check_RSP_ACTIVITY_VALIDITYAsync(ByVal userState As Object)
            If (Me.onBeginCheck_RSP_ACTIVITY_VALIDITYDelegate Is Nothing) Then
                Me.onBeginCheck_RSP_ACTIVITY_VALIDITYDelegate = AddressOf Me.OnBeginCheck_RSP_ACTIVITY_VALIDITY
            End If
            If (Me.onEndCheck_RSP_ACTIVITY_VALIDITYDelegate Is Nothing) Then
                Me.onEndCheck_RSP_ACTIVITY_VALIDITYDelegate = AddressOf Me.OnEndCheck_RSP_ACTIVITY_VALIDITY
            End If
            If (Me.onCheck_RSP_ACTIVITY_VALIDITYCompletedDelegate Is Nothing) Then
                Me.onCheck_RSP_ACTIVITY_VALIDITYCompletedDelegate = AddressOf Me.OnCheck_RSP_ACTIVITY_VALIDITYCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginCheck_RSP_ACTIVITY_VALIDITYDelegate, Nothing, Me.onEndCheck_RSP_ACTIVITY_VALIDITYDelegate, Me.onCheck_RSP_ACTIVITY_VALIDITYCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call for GetAllUserforLinQ; it returns the reply as an unread Message.
        ''' </summary>
        Public Function GetAllUserforLinQ() As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.GetAllUserforLinQ
            Return MyBase.Channel.GetAllUserforLinQ
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetAllUserforLinQ(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.BeginGetAllUserforLinQ
            ' Pass-through; pair it with EndGetAllUserforLinQ.
            Return MyBase.Channel.BeginGetAllUserforLinQ(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetAllUserforLinQ(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService.EndGetAllUserforLinQ
            Return MyBase.Channel.EndGetAllUserforLinQ(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues, since InvokeAsync is given Nothing for them.
        ''' </summary>
        Private Function OnBeginGetAllUserforLinQ(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetAllUserforLinQ(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' One-element result array that feeds e.Results.
        ''' </summary>
        Private Function OnEndGetAllUserforLinQ(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetAllUserforLinQ(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Last of the six completion handlers; it follows the same cast-and-raise pattern.
        ''' </summary>
        Private Sub OnGetAllUserforLinQCompleted(ByVal state As Object)
            If (Not (Me.GetAllUserforLinQCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.BPM00100StreamingServiceRef.IBPM00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetAllUserforLinQCompleted(Me, New GetAllUserforLinQCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub GetAllUserforLinQAsync()
            Me.GetAllUserforLinQAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns immediately; the reply is delivered through
        ''' GetAllUserforLinQCompleted.
        ''' </summary>
        Public Overloads Sub GetAllUserforLinQAsync(ByVal userState As Object)
            If (Me.onBeginGetAllUserforLinQDelegate Is Nothing) Then
                Me.onBeginGetAllUserforLinQDelegate = AddressOf Me.OnBeginGetAllUserforLinQ
            End If
            If (Me.onEndGetAllUserforLinQDelegate Is Nothing) Then
                Me.onEndGetAllUserforLinQDelegate = AddressOf Me.OnEndGetAllUserforLinQ
            End If
            If (Me.onGetAllUserforLinQCompletedDelegate Is Nothing) Then
                Me.onGetAllUserforLinQCompletedDelegate = AddressOf Me.OnGetAllUserforLinQCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetAllUserforLinQDelegate, Nothing, Me.onEndGetAllUserforLinQDelegate, Me.onGetAllUserforLinQCompletedDelegate, userState)
        End Sub
        
    End Class
End Namespace
