' Client-side proxy operations for a SOAP service that cover registration, unregistration, login,
' profile lookup and password changes. Each operation is exposed in up to three ways: a blocking
' call that forwards to the WCF channel, a Begin/End pair over the channel's IAsyncResult pattern,
' and an event-based Async method. The event-based path runs through ClientBase.InvokeAsync. The
' Async method packs its arguments into an object array, and a private OnBegin method unpacks them
' by position and calls Begin. A private OnEnd method calls End and wraps the typed result in a
' one-element array, and a private Completed method raises the public event with it. The
' per-operation delegates live in instance fields and are created lazily, so each Async method's
' packing order must stay aligned with the indices its OnBegin method reads.
Namespace WS_GetPropertyRef
    
Partial Public Class WS_BMSSoapClient
    Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
    Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
    
    ''' <summary>
    ''' End step that InvokeAsync calls once the RegisterUserHD request finishes. It completes the
    ''' call through EndWS_RegisterUserHD and wraps the StatusDTO array as the only element of an
    ''' object array, because InvokeAsync carries results untyped. An exception from the End call is
    ''' caught by InvokeAsync and surfaces as the Error of the completed event args, not here.
    ''' </summary>
    Private Function OnEndWS_RegisterUserHD(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPM00100Front.WS_GetPropertyRef.StatusDTO() = Me.EndWS_RegisterUserHD(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Completion callback that InvokeAsync posts through the AsyncOperation it created. When the
    ''' caller had a synchronization context, such as a UI thread, the event fires on that context.
    ''' The state argument is the InvokeAsyncCompletedEventArgs built by ClientBase; its Results,
    ''' Error, Cancelled and UserState are copied into the typed args.
    ''' </summary>
    Private Sub OnWS_RegisterUserHDCompleted(ByVal state As Object)
        ' WS_RegisterUserHDCompletedEvent is the backing field VB creates for the
        ' WS_RegisterUserHDCompleted event. With no subscriber it is Nothing, and the finished
        ' result is dropped without raising anything.
        If (Not (Me.WS_RegisterUserHDCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
            RaiseEvent WS_RegisterUserHDCompleted(Me, New WS_RegisterUserHDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Starts RegisterUserHD with Nothing as user state, so handlers get Nothing in e.UserState and
    ''' cannot tell concurrent calls apart by it.
    ''' </summary>
    Public Overloads Sub WS_RegisterUserHDAsync(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal EmplId As String, ByVal TokenId As String, ByVal DeviceId As String)
        Me.WS_RegisterUserHDAsync(CoId, EmailId, VeriCode, Password, EmplId, TokenId, DeviceId, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts RegisterUserHD without blocking and returns at once; the outcome arrives only through
    ''' the WS_RegisterUserHDCompleted event.
    ''' </summary>
    Public Overloads Sub WS_RegisterUserHDAsync(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal EmplId As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal userState As Object)
        ' The begin, end and completed delegates are created on the first call and kept in fields,
        ' so later calls on the same client reuse them instead of allocating new ones.
        If (Me.onBeginWS_RegisterUserHDDelegate Is Nothing) Then
            Me.onBeginWS_RegisterUserHDDelegate = AddressOf Me.OnBeginWS_RegisterUserHD
        End If
        If (Me.onEndWS_RegisterUserHDDelegate Is Nothing) Then
            Me.onEndWS_RegisterUserHDDelegate = AddressOf Me.OnEndWS_RegisterUserHD
        End If
        If (Me.onWS_RegisterUserHDCompletedDelegate Is Nothing) Then
            Me.onWS_RegisterUserHDCompletedDelegate = AddressOf Me.OnWS_RegisterUserHDCompleted
        End If
        ' The seven arguments are packed in this exact order, and the begin step reads them back
        ' by index. Reordering this array without changing that step would send values to the
        ' wrong parameters. userState travels unchanged to the completed event.
        MyBase.InvokeAsync(Me.onBeginWS_RegisterUserHDDelegate, New Object() {CoId, EmailId, VeriCode, Password, EmplId, TokenId, DeviceId}, Me.onEndWS_RegisterUserHDDelegate, Me.onWS_RegisterUserHDCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking call that sends CoId, EmailId and TenantId over the client's channel and returns
    ''' the service's string reply. Faults and communication errors reach the caller as exceptions.
    ''' </summary>
    Public Function WS_UnRegisterUser(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_UnRegisterUser
        Return MyBase.Channel.WS_UnRegisterUser(CoId, EmailId, TenantId)
    End Function
    
    ''' <summary>
    ''' Begin half of the asynchronous pattern for UnRegisterUser, hidden from IntelliSense by
    ''' default. The IAsyncResult it returns must later be passed to EndWS_UnRegisterUser to get the
    ''' string result.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginWS_UnRegisterUser(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_UnRegisterUser
        Return MyBase.Channel.BeginWS_UnRegisterUser(CoId, EmailId, TenantId, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes an UnRegisterUser started by BeginWS_UnRegisterUser. It waits if the call has not
    ''' finished yet and rethrows any failure of the request.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndWS_UnRegisterUser(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_UnRegisterUser
        Return MyBase.Channel.EndWS_UnRegisterUser(result)
    End Function
    
    ''' <summary>
    ''' Begin step handed to InvokeAsync. It unpacks three arguments by position (0 CoId, 1 EmailId,
    ''' 2 TenantId), matching the order WS_UnRegisterUserAsync packs them. A slot holding a
    ''' non-string value makes CType throw InvalidCastException; a Nothing slot stays Nothing.
    ''' </summary>
    Private Function OnBeginWS_UnRegisterUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim CoId As String = CType(inValues(0),String)
        Dim EmailId As String = CType(inValues(1),String)
        Dim TenantId As String = CType(inValues(2),String)
        Return Me.BeginWS_UnRegisterUser(CoId, EmailId, TenantId, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' End step for UnRegisterUser: finishes the call and returns the string reply as the only
    ''' element of the results array.
    ''' </summary>
    Private Function OnEndWS_UnRegisterUser(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As String = Me.EndWS_UnRegisterUser(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Builds WS_UnRegisterUserCompletedEventArgs from the untyped InvokeAsync result and raises
    ''' the event; nothing happens when no handler is attached.
    ''' </summary>
    Private Sub OnWS_UnRegisterUserCompleted(ByVal state As Object)
        If (Not (Me.WS_UnRegisterUserCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
            RaiseEvent WS_UnRegisterUserCompleted(Me, New WS_UnRegisterUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Starts UnRegisterUser with Nothing as user state.
    ''' </summary>
    Public Overloads Sub WS_UnRegisterUserAsync(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String)
        Me.WS_UnRegisterUserAsync(CoId, EmailId, TenantId, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the three delegates on first use, then hands them to InvokeAsync with the arguments
    ''' in the order OnBeginWS_UnRegisterUser expects.
    ''' </summary>
    Public Overloads Sub WS_UnRegisterUserAsync(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String, ByVal userState As Object)
        If (Me.onBeginWS_UnRegisterUserDelegate Is Nothing) Then
            Me.onBeginWS_UnRegisterUserDelegate = AddressOf Me.OnBeginWS_UnRegisterUser
        End If
        If (Me.onEndWS_UnRegisterUserDelegate Is Nothing) Then
            Me.onEndWS_UnRegisterUserDelegate = AddressOf Me.OnEndWS_UnRegisterUser
        End If
        If (Me.onWS_UnRegisterUserCompletedDelegate Is Nothing) Then
            Me.onWS_UnRegisterUserCompletedDelegate = AddressOf Me.OnWS_UnRegisterUserCompleted
        End If
        MyBase.InvokeAsync(Me.onBeginWS_UnRegisterUserDelegate, New Object() {CoId, EmailId, TenantId}, Me.onEndWS_UnRegisterUserDelegate, Me.onWS_UnRegisterUserCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking login call. The service's MemberDTO array is returned as received, so an empty
    ''' array reaches the caller unchanged.
    ''' </summary>
    Public Function WS_LoginUser(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String) As BPM00100Front.WS_GetPropertyRef.MemberDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_LoginUser
        Return MyBase.Channel.WS_LoginUser(CoId, EmailId, Password, TokenId, DeviceId)
    End Function
    
    ''' <summary>
    ''' Begin half for LoginUser. The returned IAsyncResult must go to EndWS_LoginUser, which yields
    ''' the MemberDTO array.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginWS_LoginUser(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_LoginUser
        Return MyBase.Channel.BeginWS_LoginUser(CoId, EmailId, Password, TokenId, DeviceId, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes a LoginUser call, waiting if needed and rethrowing any failure of the request.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndWS_LoginUser(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.MemberDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_LoginUser
        Return MyBase.Channel.EndWS_LoginUser(result)
    End Function
    
    ''' <summary>
    ''' Unpacks five positional arguments for LoginUser exactly as WS_LoginUserAsync places them;
    ''' for example, inValues(2) is read as Password and inValues(4) as DeviceId.
    ''' </summary>
    Private Function OnBeginWS_LoginUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim CoId As String = CType(inValues(0),String)
        Dim EmailId As String = CType(inValues(1),String)
        Dim Password As String = CType(inValues(2),String)
        Dim TokenId As String = CType(inValues(3),String)
        Dim DeviceId As String = CType(inValues(4),String)
        Return Me.BeginWS_LoginUser(CoId, EmailId, Password, TokenId, DeviceId, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Wraps the whole MemberDTO array, not its members, as the single result element. Whether the
    ''' service returns 0 or 5 members, the results array has length 1.
    ''' </summary>
    Private Function OnEndWS_LoginUser(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPM00100Front.WS_GetPropertyRef.MemberDTO() = Me.EndWS_LoginUser(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Converts the generic completion state into WS_LoginUserCompletedEventArgs and raises
    ''' WS_LoginUserCompleted if a handler is attached.
    ''' </summary>
    Private Sub OnWS_LoginUserCompleted(ByVal state As Object)
        If (Not (Me.WS_LoginUserCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
            RaiseEvent WS_LoginUserCompleted(Me, New WS_LoginUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Starts LoginUser with Nothing as user state.
    ''' </summary>
    Public Overloads Sub WS_LoginUserAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String)
        Me.WS_LoginUserAsync(CoId, EmailId, Password, TokenId, DeviceId, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses the same lazy delegate caching as the other Async methods. It packs CoId, EmailId,
    ''' Password, TokenId and DeviceId at indices 0 to 4.
    ''' </summary>
    Public Overloads Sub WS_LoginUserAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal userState As Object)
        If (Me.onBeginWS_LoginUserDelegate Is Nothing) Then
            Me.onBeginWS_LoginUserDelegate = AddressOf Me.OnBeginWS_LoginUser
        End If
        If (Me.onEndWS_LoginUserDelegate Is Nothing) Then
            Me.onEndWS_LoginUserDelegate = AddressOf Me.OnEndWS_LoginUser
        End If
        If (Me.onWS_LoginUserCompletedDelegate Is Nothing) Then
            Me.onWS_LoginUserCompletedDelegate = AddressOf Me.OnWS_LoginUserCompleted
        End If
        MyBase.InvokeAsync(Me.onBeginWS_LoginUserDelegate, New Object() {CoId, EmailId, Password, TokenId, DeviceId}, Me.onEndWS_LoginUserDelegate, Me.onWS_LoginUserCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking portal login. It takes the same five inputs as WS_LoginUser, but the service
    ''' answers with a single string instead of a MemberDTO array.
    ''' </summary>
    Public Function WS_LoginUserPortal(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_LoginUserPortal
        Return MyBase.Channel.WS_LoginUserPortal(CoId, EmailId, Password, TokenId, DeviceId)
    End Function
    
    ''' <summary>
    ''' Begin half for LoginUserPortal; complete it with EndWS_LoginUserPortal to get the string
    ''' reply.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginWS_LoginUserPortal(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_LoginUserPortal
        Return MyBase.Channel.BeginWS_LoginUserPortal(CoId, EmailId, Password, TokenId, DeviceId, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes a LoginUserPortal call and rethrows any failure of the request.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndWS_LoginUserPortal(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_LoginUserPortal
        Return MyBase.Channel.EndWS_LoginUserPortal(result)
    End Function
    
    ''' <summary>
    ''' Reads the five portal-login arguments back at indices 0 to 4; this order must track
    ''' WS_LoginUserPortalAsync.
    ''' </summary>
    Private Function OnBeginWS_LoginUserPortal(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim CoId As String = CType(inValues(0),String)
        Dim EmailId As String = CType(inValues(1),String)
        Dim Password As String = CType(inValues(2),String)
        Dim TokenId As String = CType(inValues(3),String)
        Dim DeviceId As String = CType(inValues(4),String)
        Return Me.BeginWS_LoginUserPortal(CoId, EmailId, Password, TokenId, DeviceId, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the portal login's string reply as a one-element results array for InvokeAsync.
    ''' </summary>
    Private Function OnEndWS_LoginUserPortal(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As String = Me.EndWS_LoginUserPortal(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Raises WS_LoginUserPortalCompleted only when a handler is attached; otherwise the completed
    ''' call is ignored.
    ''' </summary>
    Private Sub OnWS_LoginUserPortalCompleted(ByVal state As Object)
        If (Not (Me.WS_LoginUserPortalCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
            RaiseEvent WS_LoginUserPortalCompleted(Me, New WS_LoginUserPortalCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Starts LoginUserPortal with Nothing as user state.
    ''' </summary>
    Public Overloads Sub WS_LoginUserPortalAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String)
        Me.WS_LoginUserPortalAsync(CoId, EmailId, Password, TokenId, DeviceId, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the portal-login delegates on the first call, then starts the request with the five
    ''' arguments in the order OnBeginWS_LoginUserPortal reads them.
    ''' </summary>
    Public Overloads Sub WS_LoginUserPortalAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal userState As Object)
        If (Me.onBeginWS_LoginUserPortalDelegate Is Nothing) Then
            Me.onBeginWS_LoginUserPortalDelegate = AddressOf Me.OnBeginWS_LoginUserPortal
        End If
        If (Me.onEndWS_LoginUserPortalDelegate Is Nothing) Then
            Me.onEndWS_LoginUserPortalDelegate = AddressOf Me.OnEndWS_LoginUserPortal
        End If
        If (Me.onWS_LoginUserPortalCompletedDelegate Is Nothing) Then
            Me.onWS_LoginUserPortalCompletedDelegate = AddressOf Me.OnWS_LoginUserPortalCompleted
        End If
        MyBase.InvokeAsync(Me.onBeginWS_LoginUserPortalDelegate, New Object() {CoId, EmailId, Password, TokenId, DeviceId}, Me.onEndWS_LoginUserPortalDelegate, Me.onWS_LoginUserPortalCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking profile lookup. It takes the same five inputs as WS_LoginUser and likewise returns
    ''' the service's MemberDTO array.
    ''' </summary>
    Public Function WS_ProfileUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String) As BPM00100Front.WS_GetPropertyRef.MemberDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_ProfileUserHD
        Return MyBase.Channel.WS_ProfileUserHD(CoId, EmailId, Password, TokenId, DeviceId)
    End Function
    
    ''' <summary>
    ''' Begin half for ProfileUserHD; its IAsyncResult is completed through EndWS_ProfileUserHD.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginWS_ProfileUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_ProfileUserHD
        Return MyBase.Channel.BeginWS_ProfileUserHD(CoId, EmailId, Password, TokenId, DeviceId, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes a ProfileUserHD call and returns the MemberDTO array, rethrowing any failure of
    ''' the request.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndWS_ProfileUserHD(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.MemberDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_ProfileUserHD
        Return MyBase.Channel.EndWS_ProfileUserHD(result)
    End Function
    
    ''' <summary>
    ''' Unpacks CoId, EmailId, Password, TokenId and DeviceId from indices 0 to 4, in the order
    ''' WS_ProfileUserHDAsync packs them.
    ''' </summary>
    Private Function OnBeginWS_ProfileUserHD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim CoId As String = CType(inValues(0),String)
        Dim EmailId As String = CType(inValues(1),String)
        Dim Password As String = CType(inValues(2),String)
        Dim TokenId As String = CType(inValues(3),String)
        Dim DeviceId As String = CType(inValues(4),String)
        Return Me.BeginWS_ProfileUserHD(CoId, EmailId, Password, TokenId, DeviceId, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Wraps the MemberDTO array as the single element of the results array that InvokeAsync hands
    ''' to the completion callback.
    ''' </summary>
    Private Function OnEndWS_ProfileUserHD(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPM00100Front.WS_GetPropertyRef.MemberDTO() = Me.EndWS_ProfileUserHD(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Raises WS_ProfileUserHDCompleted with typed args when a handler is attached.
    ''' </summary>
    Private Sub OnWS_ProfileUserHDCompleted(ByVal state As Object)
        If (Not (Me.WS_ProfileUserHDCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
            RaiseEvent WS_ProfileUserHDCompleted(Me, New WS_ProfileUserHDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Starts ProfileUserHD with Nothing as user state.
    ''' </summary>
    Public Overloads Sub WS_ProfileUserHDAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String)
        Me.WS_ProfileUserHDAsync(CoId, EmailId, Password, TokenId, DeviceId, Nothing)
    End Sub
    
    ''' <summary>
    ''' Lazily creates the profile-lookup delegates, then starts the request through InvokeAsync;
    ''' userState comes back as e.UserState.
    ''' </summary>
    Public Overloads Sub WS_ProfileUserHDAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal userState As Object)
        If (Me.onBeginWS_ProfileUserHDDelegate Is Nothing) Then
            Me.onBeginWS_ProfileUserHDDelegate = AddressOf Me.OnBeginWS_ProfileUserHD
        End If
        If (Me.onEndWS_ProfileUserHDDelegate Is Nothing) Then
            Me.onEndWS_ProfileUserHDDelegate = AddressOf Me.OnEndWS_ProfileUserHD
        End If
        If (Me.onWS_ProfileUserHDCompletedDelegate Is Nothing) Then
            Me.onWS_ProfileUserHDCompletedDelegate = AddressOf Me.OnWS_ProfileUserHDCompleted
        End If
        MyBase.InvokeAsync(Me.onBeginWS_ProfileUserHDDelegate, New Object() {CoId, EmailId, Password, TokenId, DeviceId}, Me.onEndWS_ProfileUserHDDelegate, Me.onWS_ProfileUserHDCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking login that, unlike WS_LoginUser, also forwards ClientId and ClientSecret (seven
    ''' strings in all). It returns an array of LoginDTO rather than MemberDTO.
    ''' </summary>
    Public Function WS_LoginUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal ClientId As String, ByVal ClientSecret As String) As BPM00100Front.WS_GetPropertyRef.LoginDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_LoginUserHD
        Return MyBase.Channel.WS_LoginUserHD(CoId, EmailId, Password, TokenId, DeviceId, ClientId, ClientSecret)
    End Function
    
    ''' <summary>
    ''' Begin half for LoginUserHD. The callback and asyncState follow the seven strings and are
    ''' passed unchanged to the channel.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginWS_LoginUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_LoginUserHD
        Return MyBase.Channel.BeginWS_LoginUserHD(CoId, EmailId, Password, TokenId, DeviceId, ClientId, ClientSecret, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes a LoginUserHD call and returns its LoginDTO array, rethrowing any failure of the
    ''' request.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndWS_LoginUserHD(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.LoginDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_LoginUserHD
        Return MyBase.Channel.EndWS_LoginUserHD(result)
    End Function
    
    ''' <summary>
    ''' Unpacks the seven LoginUserHD arguments; for example, index 5 is ClientId and index 6 is
    ''' ClientSecret. If the array held fewer than seven values, reading inValues(6) would throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Function OnBeginWS_LoginUserHD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim CoId As String = CType(inValues(0),String)
        Dim EmailId As String = CType(inValues(1),String)
        Dim Password As String = CType(inValues(2),String)
        Dim TokenId As String = CType(inValues(3),String)
        Dim DeviceId As String = CType(inValues(4),String)
        Dim ClientId As String = CType(inValues(5),String)
        Dim ClientSecret As String = CType(inValues(6),String)
        Return Me.BeginWS_LoginUserHD(CoId, EmailId, Password, TokenId, DeviceId, ClientId, ClientSecret, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Wraps the LoginDTO array as the only element of the results array.
    ''' </summary>
    Private Function OnEndWS_LoginUserHD(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As BPM00100Front.WS_GetPropertyRef.LoginDTO() = Me.EndWS_LoginUserHD(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Raises WS_LoginUserHDCompleted when a handler is attached; with no subscriber, the result
    ''' and any error are dropped.
    ''' </summary>
    Private Sub OnWS_LoginUserHDCompleted(ByVal state As Object)
        If (Not (Me.WS_LoginUserHDCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
            RaiseEvent WS_LoginUserHDCompleted(Me, New WS_LoginUserHDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Starts LoginUserHD with Nothing as user state.
    ''' </summary>
    Public Overloads Sub WS_LoginUserHDAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal ClientId As String, ByVal ClientSecret As String)
        Me.WS_LoginUserHDAsync(CoId, EmailId, Password, TokenId, DeviceId, ClientId, ClientSecret, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the LoginUserHD delegates on the first call so repeated logins on one client reuse
    ''' them.
    ''' </summary>
    Public Overloads Sub WS_LoginUserHDAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal userState As Object)
        If (Me.onBeginWS_LoginUserHDDelegate Is Nothing) Then
            Me.onBeginWS_LoginUserHDDelegate = AddressOf Me.OnBeginWS_LoginUserHD
        End If
        If (Me.onEndWS_LoginUserHDDelegate Is Nothing) Then
            Me.onEndWS_LoginUserHDDelegate = AddressOf Me.OnEndWS_LoginUserHD
        End If
        If (Me.onWS_LoginUserHDCompletedDelegate Is Nothing) Then
            Me.onWS_LoginUserHDCompletedDelegate = AddressOf Me.OnWS_LoginUserHDCompleted
        End If
        ' The packing order (CoId, EmailId, Password, TokenId, DeviceId, ClientId, ClientSecret)
        ' must match the indices OnBeginWS_LoginUserHD reads.
        MyBase.InvokeAsync(Me.onBeginWS_LoginUserHDDelegate, New Object() {CoId, EmailId, Password, TokenId, DeviceId, ClientId, ClientSecret}, Me.onEndWS_LoginUserHDDelegate, Me.onWS_LoginUserHDCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking password change that sends the new Password and OldPassword along with CoId,
    ''' EmailId and TenantId, and returns the service's string reply. Password comes third and
    ''' OldPassword last, so swapping them at a call site compiles but sends them reversed.
    ''' </summary>
    Public Function WS_ChangePassword(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TenantId As String, ByVal OldPassword As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_ChangePassword
        Return MyBase.Channel.WS_ChangePassword(CoId, EmailId, Password, TenantId, OldPassword)
    End Function
    
    ''' <summary>
    ''' Begin half for ChangePassword; complete it with EndWS_ChangePassword to get the string
    ''' reply.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginWS_ChangePassword(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TenantId As String, ByVal OldPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_ChangePassword
        Return MyBase.Channel.BeginWS_ChangePassword(CoId, EmailId, Password, TenantId, OldPassword, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes a ChangePassword call and rethrows any failure of the request.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndWS_ChangePassword(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_ChangePassword
        Return MyBase.Channel.EndWS_ChangePassword(result)
    End Function
    
    ''' <summary>
    ''' Unpacks five arguments in the order 0 CoId, 1 EmailId, 2 Password, 3 TenantId, 4
    ''' OldPassword, matching WS_ChangePasswordAsync.
    ''' </summary>
    Private Function OnBeginWS_ChangePassword(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim CoId As String = CType(inValues(0),String)
        Dim EmailId As String = CType(inValues(1),String)
        Dim Password As String = CType(inValues(2),String)
        Dim TenantId As String = CType(inValues(3),String)
        Dim OldPassword As String = CType(inValues(4),String)
        Return Me.BeginWS_ChangePassword(CoId, EmailId, Password, TenantId, OldPassword, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the ChangePassword string reply as a one-element results array.
    ''' </summary>
    Private Function OnEndWS_ChangePassword(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As String = Me.EndWS_ChangePassword(result)
        Return New Object() {retVal}
    End Function
    
    ''' <summary>
    ''' Raises WS_ChangePasswordCompleted with typed args when a handler is attached.
    ''' </summary>
    Private Sub OnWS_ChangePasswordCompleted(ByVal state As Object)
        If (Not (Me.WS_ChangePasswordCompletedEvent) Is Nothing) Then
            Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
            RaiseEvent WS_ChangePasswordCompleted(Me, New WS_ChangePasswordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Starts ChangePassword with Nothing as user state.
    ''' </summary>
    Public Overloads Sub WS_ChangePasswordAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TenantId As String, ByVal OldPassword As String)
        Me.WS_ChangePasswordAsync(CoId, EmailId, Password, TenantId, OldPassword, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the ChangePassword delegates on the first call, then starts the request without
    ''' blocking.
    ''' </summary>
    Public Overloads Sub WS_ChangePasswordAsync(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TenantId As String, ByVal OldPassword As String, ByVal userState As Object)
        If (Me.onBeginWS_ChangePasswordDelegate Is Nothing) Then
            Me.onBeginWS_ChangePasswordDelegate = AddressOf Me.OnBeginWS_ChangePassword
        End If
        If (Me.onEndWS_ChangePasswordDelegate Is Nothing) Then
            Me.onEndWS_ChangePasswordDelegate = AddressOf Me.OnEndWS_ChangePassword
        End If
        If (Me.onWS_ChangePasswordCompletedDelegate Is Nothing) Then
            Me.onWS_ChangePasswordCompletedDelegate = AddressOf Me.OnWS_ChangePasswordCompleted
        End If
        ' Arguments are packed with TenantId before OldPassword, the same order
        ' OnBeginWS_ChangePassword reads them back.
        MyBase.InvokeAsync(Me.onBeginWS_ChangePasswordDelegate, New Object() {CoId, EmailId, Password, TenantId, OldPassword}, Me.onEndWS_ChangePasswordDelegate, Me.onWS_ChangePasswordCompletedDelegate, userState)
    End Sub
    
    ''' <summary>
    ''' Blocking password change that takes six strings in a different order from WS_ChangePassword:
    ''' CdId is second, EmailId third, and EmplId comes before OldPassword, with no TenantId.
    ''' </summary>
    Public Function WS_ChangePasswordHD(ByVal CoId As String, ByVal CdId As String, ByVal EmailId As String, ByVal Password As String, ByVal EmplId As String, ByVal OldPassword As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_ChangePasswordHD
        Return MyBase.Channel.WS_ChangePasswordHD(CoId, CdId, EmailId, Password, EmplId, OldPassword)
    End Function
    
    ''' <summary>
    ''' Begin half for ChangePasswordHD; its IAsyncResult is completed through
    ''' EndWS_ChangePasswordHD.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function BeginWS_ChangePasswordHD(ByVal CoId As String, ByVal CdId As String, ByVal EmailId As String, ByVal Password As String, ByVal EmplId As String, ByVal OldPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_ChangePasswordHD
        Return MyBase.Channel.BeginWS_ChangePasswordHD(CoId, CdId, EmailId, Password, EmplId, OldPassword, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes a ChangePasswordHD call, returning its string reply or rethrowing the request's
    ''' failure.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Function EndWS_ChangePasswordHD(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_ChangePasswordHD
        Return MyBase.Channel.EndWS_ChangePasswordHD(result)
    End Function
    
    ''' <summary>
    ''' Unpacks six positional arguments (0 CoId, 1 CdId, 2 EmailId, 3 Password, 4 EmplId, 5
    ''' OldPassword), then starts the call through BeginWS_ChangePasswordHD.
    ''' </summary>
    Private Function OnBeginWS_ChangePasswordHD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Dim CoId As String = CType(inValues(0),String)
        Dim CdId As String = CType(inValues(1),String)
        Dim EmailId As String = CType(inValues(2),String)
        Dim Password As String = CType(inValues(3),String)
        Dim EmplId As String = CType(inValues(4),String)
        Dim OldPassword As String = CType(inValues(5),String)
        Return Me.BeginWS_ChangePasswordHD(CoId, CdId, EmailId, Password, EmplId, OldPassword, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' End step for ChangePasswordHD: finishes the call and wraps its string reply as the single
    ''' element of the results array, the same shape the other end steps in this class produce.
    ''' </summary>
    Private Function OnEndWS_ChangePasswordHD(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As String = Me.EndWS_ChangePasswordHD(result)
        Return New Object() {retVal}
    End Function
    
End Class
End Namespace
