' Gives the program a client for the WS_BMSSoap service contract. Each operation is offered as a
' blocking call, as a Begin/End pair, or as an event-based Async method, and all of them forward
' to the channel that ClientBase owns. The event-based path is a chain. An XxxAsync method caches
' three delegates, packs its arguments into an Object array and hands them to InvokeAsync.
' InvokeAsync calls OnBeginXxx, which unpacks the array by position into BeginXxx, then OnEndXxx,
' which wraps the EndXxx result, and finally OnXxxCompleted, which raises XxxCompleted. The index
' order of each packed array must match the indexes its OnBegin method reads back.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' Starts the period request on the channel without blocking and returns the IAsyncResult
        ''' that must later be handed to EndWS_GetPeriod. The callback runs once the reply or a
        ''' failure arrives. The Advanced attribute hides this pair from IntelliSense under default
        ''' settings, which steers callers toward WS_GetPeriodAsync.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetPeriod(ByVal CoId As String, ByVal CYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetPeriod
            Return MyBase.Channel.BeginWS_GetPeriod(CoId, CYear, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call begun by BeginWS_GetPeriod and returns its PeriodDTO array. A fault or
        ''' transport error from the call is thrown here, not from the Begin method, so any try
        ''' block belongs around this call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetPeriod(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.PeriodDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetPeriod
            Return MyBase.Channel.EndWS_GetPeriod(result)
        End Function
        
        ''' <summary>
        ''' Adapter in the shape InvokeAsync expects. It reads arguments back from inValues by
        ''' position, so index 0 must be CoId and index 1 CYear, exactly as WS_GetPeriodAsync packs
        ''' them. Both are String, so swapping the order would compile and silently send each value
        ''' to the wrong parameter.
        ''' </summary>
        Private Function OnBeginWS_GetPeriod(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' CType is required because Option Strict On forbids the implicit narrowing from
            ' Object to String. A Nothing element converts to Nothing and is passed on, while a
            ' non-String element would throw InvalidCastException.
            Dim CoId As String = CType(inValues(0),String)
            Dim CYear As String = CType(inValues(1),String)
            Return Me.BeginWS_GetPeriod(CoId, CYear, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync keeps whatever this returns as the Results of the completion args, so the
        ''' PeriodDTO array goes in as element 0 of a one-item Object array. If EndWS_GetPeriod
        ''' throws, InvokeAsync records the exception as the completion's Error instead.
        ''' </summary>
        Private Function OnEndWS_GetPeriod(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.PeriodDTO() = Me.EndWS_GetPeriod(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this as the completion callback and posts it through the
        ''' synchronization context captured when the Async call was made, so on a UI client the
        ''' handlers run on that thread. The handler check happens at completion time, so a handler
        ''' attached after the call started still receives the result.
        ''' </summary>
        Private Sub OnWS_GetPeriodCompleted(ByVal state As Object)
            ' The implicit backing field of the event is Nothing when no handler is attached, and
            ' then the cast and the args allocation are skipped entirely.
            If (Not (Me.WS_GetPeriodCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' args. The userState given to WS_GetPeriodAsync therefore comes back here and is
                ' the only way to tell concurrent period calls apart.
                RaiseEvent WS_GetPeriodCompleted(Me, New WS_GetPeriodCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState. Completions of several such calls then carry the same
        ''' UserState and cannot be matched to their requests by it.
        ''' </summary>
        Public Sub WS_GetPeriodAsync(ByVal CoId As String, ByVal CYear As String)
            Me.WS_GetPeriodAsync(CoId, CYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three delegates are created on the first call and stored in fields, so every later
        ''' call on this client reuses the same instances instead of allocating new ones.
        ''' </summary>
        Public Sub WS_GetPeriodAsync(ByVal CoId As String, ByVal CYear As String, ByVal userState As Object)
            If (Me.onBeginWS_GetPeriodDelegate Is Nothing) Then
                Me.onBeginWS_GetPeriodDelegate = AddressOf Me.OnBeginWS_GetPeriod
            End If
            If (Me.onEndWS_GetPeriodDelegate Is Nothing) Then
                Me.onEndWS_GetPeriodDelegate = AddressOf Me.OnEndWS_GetPeriod
            End If
            If (Me.onWS_GetPeriodCompletedDelegate Is Nothing) Then
                Me.onWS_GetPeriodCompletedDelegate = AddressOf Me.OnWS_GetPeriodCompleted
            End If
            ' Returns at once. For example, WS_GetPeriodAsync("a", "b", tok) packs {"a", "b"}, and
            ' OnBeginWS_GetPeriod reads "a" as CoId and "b" as CYear. The PeriodDTO array later
            ' reaches WS_GetPeriodCompleted as Results(0), with UserState tok.
            MyBase.InvokeAsync(Me.onBeginWS_GetPeriodDelegate, New Object() {CoId, CYear}, Me.onEndWS_GetPeriodDelegate, Me.onWS_GetPeriodCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks until the service replies or the call fails. Called on a UI thread, it freezes
        ''' that thread for the whole round trip.
        ''' </summary>
        Public Function WS_GetCountry(ByVal CountryCode As String) As BPM00100Front.WS_GetPropertyRef.CountryDTO() Implements WS_GetPropertyRef.WS_BMSSoap.WS_GetCountry
            Return MyBase.Channel.WS_GetCountry(CountryCode)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the country lookup. The IAsyncResult it returns is the only handle
        ''' EndWS_GetCountry accepts.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetCountry(ByVal CountryCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetCountry
            Return MyBase.Channel.BeginWS_GetCountry(CountryCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Yields the CountryDTO array, or rethrows the call's failure. It must receive the
        ''' IAsyncResult from the matching BeginWS_GetCountry.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetCountry(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.CountryDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetCountry
            Return MyBase.Channel.EndWS_GetCountry(result)
        End Function
        
        ''' <summary>
        ''' Only one value travels through inValues here, so index 0 is CountryCode, matching the
        ''' one-element array that WS_GetCountryAsync builds.
        ''' </summary>
        Private Function OnBeginWS_GetCountry(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CountryCode As String = CType(inValues(0),String)
            Return Me.BeginWS_GetCountry(CountryCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the CountryDTO array as the single element of Results, the form InvokeAsync passes
        ''' on to the completion callback.
        ''' </summary>
        Private Function OnEndWS_GetCountry(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.CountryDTO() = Me.EndWS_GetCountry(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Same completion path as the period call: the base args are cast and turned into
        ''' WS_GetCountryCompletedEventArgs only when a handler exists.
        ''' </summary>
        Private Sub OnWS_GetCountryCompleted(ByVal state As Object)
            If (Not (Me.WS_GetCountryCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetCountryCompleted(Me, New WS_GetCountryCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument form that passes Nothing as userState.
        ''' </summary>
        Public Sub WS_GetCountryAsync(ByVal CountryCode As String)
            Me.WS_GetCountryAsync(CountryCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the three country delegates once per client and reuses them on every later call.
        ''' </summary>
        Public Sub WS_GetCountryAsync(ByVal CountryCode As String, ByVal userState As Object)
            If (Me.onBeginWS_GetCountryDelegate Is Nothing) Then
                Me.onBeginWS_GetCountryDelegate = AddressOf Me.OnBeginWS_GetCountry
            End If
            If (Me.onEndWS_GetCountryDelegate Is Nothing) Then
                Me.onEndWS_GetCountryDelegate = AddressOf Me.OnEndWS_GetCountry
            End If
            If (Me.onWS_GetCountryCompletedDelegate Is Nothing) Then
                Me.onWS_GetCountryCompletedDelegate = AddressOf Me.OnWS_GetCountryCompleted
            End If
            ' For example, WS_GetCountryAsync("k", tok) packs {"k"}, which OnBeginWS_GetCountry
            ' reads as CountryCode. The result later arrives in WS_GetCountryCompleted with
            ' UserState tok.
            MyBase.InvokeAsync(Me.onBeginWS_GetCountryDelegate, New Object() {CountryCode}, Me.onEndWS_GetCountryDelegate, Me.onWS_GetCountryCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' CountryCode comes first and StateCode second here, and the same order is used by the
        ''' Begin method and by the array packed in WS_GetStateAsync.
        ''' </summary>
        Public Function WS_GetState(ByVal CountryCode As String, ByVal StateCode As String) As BPM00100Front.WS_GetPropertyRef.StateDTO() Implements WS_GetPropertyRef.WS_BMSSoap.WS_GetState
            Return MyBase.Channel.WS_GetState(CountryCode, StateCode)
        End Function
        
        ''' <summary>
        ''' Starts the state lookup without blocking, forwarding both codes and the callback
        ''' straight to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetState(ByVal CountryCode As String, ByVal StateCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetState
            Return MyBase.Channel.BeginWS_GetState(CountryCode, StateCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the StateDTO array for the matching BeginWS_GetState call, or throws that call's
        ''' error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetState(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.StateDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetState
            Return MyBase.Channel.EndWS_GetState(result)
        End Function
        
        ''' <summary>
        ''' Index 0 must hold CountryCode and index 1 StateCode. A reversed array would compile and
        ''' pass both strings to the wrong parameters.
        ''' </summary>
        Private Function OnBeginWS_GetState(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CountryCode As String = CType(inValues(0),String)
            Dim StateCode As String = CType(inValues(1),String)
            Return Me.BeginWS_GetState(CountryCode, StateCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Results(0) of the completion args will be this StateDTO array.
        ''' </summary>
        Private Function OnEndWS_GetState(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.StateDTO() = Me.EndWS_GetState(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetStateCompleted with the base args' fields copied unchanged.
        ''' </summary>
        Private Sub OnWS_GetStateCompleted(ByVal state As Object)
            If (Not (Me.WS_GetStateCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetStateCompleted(Me, New WS_GetStateCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Omits userState, so the completion carries Nothing as UserState.
        ''' </summary>
        Public Sub WS_GetStateAsync(ByVal CountryCode As String, ByVal StateCode As String)
            Me.WS_GetStateAsync(CountryCode, StateCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state delegates follow the same create-once, reuse-later pattern as the other
        ''' operations.
        ''' </summary>
        Public Sub WS_GetStateAsync(ByVal CountryCode As String, ByVal StateCode As String, ByVal userState As Object)
            If (Me.onBeginWS_GetStateDelegate Is Nothing) Then
                Me.onBeginWS_GetStateDelegate = AddressOf Me.OnBeginWS_GetState
            End If
            If (Me.onEndWS_GetStateDelegate Is Nothing) Then
                Me.onEndWS_GetStateDelegate = AddressOf Me.OnEndWS_GetState
            End If
            If (Me.onWS_GetStateCompletedDelegate Is Nothing) Then
                Me.onWS_GetStateCompletedDelegate = AddressOf Me.OnWS_GetStateCompleted
            End If
            ' For example, WS_GetStateAsync("c", "s", tok) packs {"c", "s"}, and the StateDTO
            ' array returns in WS_GetStateCompleted.
            MyBase.InvokeAsync(Me.onBeginWS_GetStateDelegate, New Object() {CountryCode, StateCode}, Me.onEndWS_GetStateDelegate, Me.onWS_GetStateCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Passes five strings through in a fixed order. CdCount is a String like the rest, so a
        ''' numeric value must already be text when it is passed here.
        ''' </summary>
        Public Function WS_GetCustomerMapping(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal MCustId As String) As BPM00100Front.WS_GetPropertyRef.CustomerMappingDTO() Implements WS_GetPropertyRef.WS_BMSSoap.WS_GetCustomerMapping
            Return MyBase.Channel.WS_GetCustomerMapping(CoId, CdTyp, CdId, CdCount, MCustId)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the customer-mapping request with all five strings plus the
        ''' callback and state.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetCustomerMapping(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal MCustId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetCustomerMapping
            Return MyBase.Channel.BeginWS_GetCustomerMapping(CoId, CdTyp, CdId, CdCount, MCustId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the CustomerMappingDTO array for the matching Begin call, or throws its failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetCustomerMapping(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.CustomerMappingDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetCustomerMapping
            Return MyBase.Channel.EndWS_GetCustomerMapping(result)
        End Function
        
        ''' <summary>
        ''' Five positional reads. The array from WS_GetCustomerMappingAsync must list CoId, CdTyp,
        ''' CdId, CdCount and MCustId in exactly this order. For example, {"c", "t", "i", "n", "m"}
        ''' yields CdId = "i" and MCustId = "m".
        ''' </summary>
        Private Function OnBeginWS_GetCustomerMapping(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim CdTyp As String = CType(inValues(1),String)
            Dim CdId As String = CType(inValues(2),String)
            Dim CdCount As String = CType(inValues(3),String)
            Dim MCustId As String = CType(inValues(4),String)
            Return Me.BeginWS_GetCustomerMapping(CoId, CdTyp, CdId, CdCount, MCustId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' One-item Object array holding the CustomerMappingDTO array, which becomes Results(0) of
        ''' the completion.
        ''' </summary>
        Private Function OnEndWS_GetCustomerMapping(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.CustomerMappingDTO() = Me.EndWS_GetCustomerMapping(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skips building the typed args when WS_GetCustomerMappingCompleted has no handler.
        ''' </summary>
        Private Sub OnWS_GetCustomerMappingCompleted(ByVal state As Object)
            If (Not (Me.WS_GetCustomerMappingCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetCustomerMappingCompleted(Me, New WS_GetCustomerMappingCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without userState, which forwards Nothing.
        ''' </summary>
        Public Sub WS_GetCustomerMappingAsync(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal MCustId As String)
            Me.WS_GetCustomerMappingAsync(CoId, CdTyp, CdId, CdCount, MCustId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates each customer-mapping delegate only when its field is still Nothing, so each one
        ''' is built at most once per client.
        ''' </summary>
        Public Sub WS_GetCustomerMappingAsync(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal MCustId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetCustomerMappingDelegate Is Nothing) Then
                Me.onBeginWS_GetCustomerMappingDelegate = AddressOf Me.OnBeginWS_GetCustomerMapping
            End If
            If (Me.onEndWS_GetCustomerMappingDelegate Is Nothing) Then
                Me.onEndWS_GetCustomerMappingDelegate = AddressOf Me.OnEndWS_GetCustomerMapping
            End If
            If (Me.onWS_GetCustomerMappingCompletedDelegate Is Nothing) Then
                Me.onWS_GetCustomerMappingCompletedDelegate = AddressOf Me.OnWS_GetCustomerMappingCompleted
            End If
            ' The element order in this array is what OnBeginWS_GetCustomerMapping relies on.
            ' Inserting a parameter means changing both places together.
            MyBase.InvokeAsync(Me.onBeginWS_GetCustomerMappingDelegate, New Object() {CoId, CdTyp, CdId, CdCount, MCustId}, Me.onEndWS_GetCustomerMappingDelegate, Me.onWS_GetCustomerMappingCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking guest-message call. CoId is passed first and CustomerId second.
        ''' </summary>
        Public Function WS_GetGuestMessage(ByVal CoId As String, ByVal CustomerId As String) As BPM00100Front.WS_GetPropertyRef.GuestDTO() Implements WS_GetPropertyRef.WS_BMSSoap.WS_GetGuestMessage
            Return MyBase.Channel.WS_GetGuestMessage(CoId, CustomerId)
        End Function
        
        ''' <summary>
        ''' Starts the guest-message request without blocking the caller.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetGuestMessage(ByVal CoId As String, ByVal CustomerId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetGuestMessage
            Return MyBase.Channel.BeginWS_GetGuestMessage(CoId, CustomerId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the guest-message call and returns its GuestDTO array, or throws its failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetGuestMessage(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.GuestDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetGuestMessage
            Return MyBase.Channel.EndWS_GetGuestMessage(result)
        End Function
        
        ''' <summary>
        ''' Reads CoId from index 0 and CustomerId from index 1, matching the array that
        ''' WS_GetGuestMessageAsync packs.
        ''' </summary>
        Private Function OnBeginWS_GetGuestMessage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim CustomerId As String = CType(inValues(1),String)
            Return Me.BeginWS_GetGuestMessage(CoId, CustomerId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the GuestDTO array for InvokeAsync as element 0 of Results.
        ''' </summary>
        Private Function OnEndWS_GetGuestMessage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.GuestDTO() = Me.EndWS_GetGuestMessage(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetGuestMessageCompleted on the captured context, but only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnWS_GetGuestMessageCompleted(ByVal state As Object)
            If (Not (Me.WS_GetGuestMessageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetGuestMessageCompleted(Me, New WS_GetGuestMessageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Sub WS_GetGuestMessageAsync(ByVal CoId As String, ByVal CustomerId As String)
            Me.WS_GetGuestMessageAsync(CoId, CustomerId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates and caches the guest-message delegates on the first call.
        ''' </summary>
        Public Sub WS_GetGuestMessageAsync(ByVal CoId As String, ByVal CustomerId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetGuestMessageDelegate Is Nothing) Then
                Me.onBeginWS_GetGuestMessageDelegate = AddressOf Me.OnBeginWS_GetGuestMessage
            End If
            If (Me.onEndWS_GetGuestMessageDelegate Is Nothing) Then
                Me.onEndWS_GetGuestMessageDelegate = AddressOf Me.OnEndWS_GetGuestMessage
            End If
            If (Me.onWS_GetGuestMessageCompletedDelegate Is Nothing) Then
                Me.onWS_GetGuestMessageCompletedDelegate = AddressOf Me.OnWS_GetGuestMessageCompleted
            End If
            ' For example, WS_GetGuestMessageAsync("c", "g", tok) packs {"c", "g"}, and the
            ' GuestDTO array later reaches the handler with UserState tok.
            MyBase.InvokeAsync(Me.onBeginWS_GetGuestMessageDelegate, New Object() {CoId, CustomerId}, Me.onEndWS_GetGuestMessageDelegate, Me.onWS_GetGuestMessageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking preventive-maintenance query with four string filters, passed through in the
        ''' order CoId, PropertyId, BuildingId, AssetCode.
        ''' </summary>
        Public Function WS_GetPreventive(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal AssetCode As String) As BPM00100Front.WS_GetPropertyRef.PreventiveMaintenanceDTO() Implements WS_GetPropertyRef.WS_BMSSoap.WS_GetPreventive
            Return MyBase.Channel.WS_GetPreventive(CoId, PropertyId, BuildingId, AssetCode)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the preventive query using the same four strings.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetPreventive(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal AssetCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetPreventive
            Return MyBase.Channel.BeginWS_GetPreventive(CoId, PropertyId, BuildingId, AssetCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the PreventiveMaintenanceDTO array for the matching Begin call, or throws its
        ''' error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetPreventive(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.PreventiveMaintenanceDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetPreventive
            Return MyBase.Channel.EndWS_GetPreventive(result)
        End Function
        
        ''' <summary>
        ''' Indexes 0 to 3 map to CoId, PropertyId, BuildingId and AssetCode. A four-element array
        ''' in any other order still compiles but misroutes the values.
        ''' </summary>
        Private Function OnBeginWS_GetPreventive(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim PropertyId As String = CType(inValues(1),String)
            Dim BuildingId As String = CType(inValues(2),String)
            Dim AssetCode As String = CType(inValues(3),String)
            Return Me.BeginWS_GetPreventive(CoId, PropertyId, BuildingId, AssetCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Results(0) of WS_GetPreventiveCompleted will be this PreventiveMaintenanceDTO array.
        ''' </summary>
        Private Function OnEndWS_GetPreventive(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.PreventiveMaintenanceDTO() = Me.EndWS_GetPreventive(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts the base completion args into WS_GetPreventiveCompletedEventArgs only when a
        ''' handler exists.
        ''' </summary>
        Private Sub OnWS_GetPreventiveCompleted(ByVal state As Object)
            If (Not (Me.WS_GetPreventiveCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetPreventiveCompleted(Me, New WS_GetPreventiveCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Sub WS_GetPreventiveAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal AssetCode As String)
            Me.WS_GetPreventiveAsync(CoId, PropertyId, BuildingId, AssetCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the preventive delegates once per client and reuses them afterwards.
        ''' </summary>
        Public Sub WS_GetPreventiveAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal AssetCode As String, ByVal userState As Object)
            If (Me.onBeginWS_GetPreventiveDelegate Is Nothing) Then
                Me.onBeginWS_GetPreventiveDelegate = AddressOf Me.OnBeginWS_GetPreventive
            End If
            If (Me.onEndWS_GetPreventiveDelegate Is Nothing) Then
                Me.onEndWS_GetPreventiveDelegate = AddressOf Me.OnEndWS_GetPreventive
            End If
            If (Me.onWS_GetPreventiveCompletedDelegate Is Nothing) Then
                Me.onWS_GetPreventiveCompletedDelegate = AddressOf Me.OnWS_GetPreventiveCompleted
            End If
            ' For example, WS_GetPreventiveAsync("c", "p", "b", "a", tok) packs {"c", "p", "b",
            ' "a"} for OnBeginWS_GetPreventive to unpack.
            MyBase.InvokeAsync(Me.onBeginWS_GetPreventiveDelegate, New Object() {CoId, PropertyId, BuildingId, AssetCode}, Me.onEndWS_GetPreventiveDelegate, Me.onWS_GetPreventiveCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' TaskDate is a String, not a Date, so the caller must turn any date into text before
        ''' calling.
        ''' </summary>
        Public Function WS_GetPreventiveDetail(ByVal CoId As String, ByVal AssetCode As String, ByVal TaskDate As String) As BPM00100Front.WS_GetPropertyRef.PreventiveDetailDTO() Implements WS_GetPropertyRef.WS_BMSSoap.WS_GetPreventiveDetail
            Return MyBase.Channel.WS_GetPreventiveDetail(CoId, AssetCode, TaskDate)
        End Function
        
        ''' <summary>
        ''' Starts the preventive-detail request without blocking.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetPreventiveDetail(ByVal CoId As String, ByVal AssetCode As String, ByVal TaskDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetPreventiveDetail
            Return MyBase.Channel.BeginWS_GetPreventiveDetail(CoId, AssetCode, TaskDate, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the detail call and returns its PreventiveDetailDTO array, or throws its
        ''' failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetPreventiveDetail(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.PreventiveDetailDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetPreventiveDetail
            Return MyBase.Channel.EndWS_GetPreventiveDetail(result)
        End Function
        
        ''' <summary>
        ''' Reads CoId, AssetCode and TaskDate from indexes 0, 1 and 2, the order
        ''' WS_GetPreventiveDetailAsync packs them in.
        ''' </summary>
        Private Function OnBeginWS_GetPreventiveDetail(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim AssetCode As String = CType(inValues(1),String)
            Dim TaskDate As String = CType(inValues(2),String)
            Return Me.BeginWS_GetPreventiveDetail(CoId, AssetCode, TaskDate, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the PreventiveDetailDTO array as the single element of Results.
        ''' </summary>
        Private Function OnEndWS_GetPreventiveDetail(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.PreventiveDetailDTO() = Me.EndWS_GetPreventiveDetail(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetPreventiveDetailCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnWS_GetPreventiveDetailCompleted(ByVal state As Object)
            If (Not (Me.WS_GetPreventiveDetailCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetPreventiveDetailCompleted(Me, New WS_GetPreventiveDetailCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without userState, which forwards Nothing.
        ''' </summary>
        Public Sub WS_GetPreventiveDetailAsync(ByVal CoId As String, ByVal AssetCode As String, ByVal TaskDate As String)
            Me.WS_GetPreventiveDetailAsync(CoId, AssetCode, TaskDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the preventive-detail delegates on the first call.
        ''' </summary>
        Public Sub WS_GetPreventiveDetailAsync(ByVal CoId As String, ByVal AssetCode As String, ByVal TaskDate As String, ByVal userState As Object)
            If (Me.onBeginWS_GetPreventiveDetailDelegate Is Nothing) Then
                Me.onBeginWS_GetPreventiveDetailDelegate = AddressOf Me.OnBeginWS_GetPreventiveDetail
            End If
            If (Me.onEndWS_GetPreventiveDetailDelegate Is Nothing) Then
                Me.onEndWS_GetPreventiveDetailDelegate = AddressOf Me.OnEndWS_GetPreventiveDetail
            End If
            If (Me.onWS_GetPreventiveDetailCompletedDelegate Is Nothing) Then
                Me.onWS_GetPreventiveDetailCompletedDelegate = AddressOf Me.OnWS_GetPreventiveDetailCompleted
            End If
            ' For example, WS_GetPreventiveDetailAsync("c", "a", "t", tok) packs {"c", "a", "t"},
            ' and the PreventiveDetailDTO array returns in the completion handler with UserState
            ' tok.
            MyBase.InvokeAsync(Me.onBeginWS_GetPreventiveDetailDelegate, New Object() {CoId, AssetCode, TaskDate}, Me.onEndWS_GetPreventiveDetailDelegate, Me.onWS_GetPreventiveDetailCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking fee lookup that takes only CoId.
        ''' </summary>
        Public Function WS_GetFee(ByVal CoId As String) As BPM00100Front.WS_GetPropertyRef.FeeDTO() Implements WS_GetPropertyRef.WS_BMSSoap.WS_GetFee
            Return MyBase.Channel.WS_GetFee(CoId)
        End Function
        
        ''' <summary>
        ''' Starts the fee lookup without blocking, with CoId as the only argument.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetFee(ByVal CoId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetFee
            Return MyBase.Channel.BeginWS_GetFee(CoId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the FeeDTO array for the matching BeginWS_GetFee call, or throws its error.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetFee(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.FeeDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetFee
            Return MyBase.Channel.EndWS_GetFee(result)
        End Function
        
        ''' <summary>
        ''' A single positional read: index 0 of inValues is CoId.
        ''' </summary>
        Private Function OnBeginWS_GetFee(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Return Me.BeginWS_GetFee(CoId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Results(0) of WS_GetFeeCompleted will be this FeeDTO array.
        ''' </summary>
        Private Function OnEndWS_GetFee(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.FeeDTO() = Me.EndWS_GetFee(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for fees, following the same handler check and field copy as the
        ''' other operations.
        ''' </summary>
        Private Sub OnWS_GetFeeCompleted(ByVal state As Object)
            If (Not (Me.WS_GetFeeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetFeeCompleted(Me, New WS_GetFeeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Sub WS_GetFeeAsync(ByVal CoId As String)
            Me.WS_GetFeeAsync(CoId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the fee delegates once per client and reuses them after that.
        ''' </summary>
        Public Sub WS_GetFeeAsync(ByVal CoId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetFeeDelegate Is Nothing) Then
                Me.onBeginWS_GetFeeDelegate = AddressOf Me.OnBeginWS_GetFee
            End If
            If (Me.onEndWS_GetFeeDelegate Is Nothing) Then
                Me.onEndWS_GetFeeDelegate = AddressOf Me.OnEndWS_GetFee
            End If
            If (Me.onWS_GetFeeCompletedDelegate Is Nothing) Then
                Me.onWS_GetFeeCompletedDelegate = AddressOf Me.OnWS_GetFeeCompleted
            End If
            ' For example, WS_GetFeeAsync("c", tok) packs {"c"}, and the FeeDTO array arrives in
            ' WS_GetFeeCompleted with UserState tok.
            MyBase.InvokeAsync(Me.onBeginWS_GetFeeDelegate, New Object() {CoId}, Me.onEndWS_GetFeeDelegate, Me.onWS_GetFeeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking invoice query. Outstanding is a String like the other two values and is passed
        ''' through unchanged.
        ''' </summary>
        Public Function WS_GetInvoice(ByVal CompanyId As String, ByVal TenantId As String, ByVal Outstanding As String) As BPM00100Front.WS_GetPropertyRef.InvoiceDTO() Implements WS_GetPropertyRef.WS_BMSSoap.WS_GetInvoice
            Return MyBase.Channel.WS_GetInvoice(CompanyId, TenantId, Outstanding)
        End Function
        
        ''' <summary>
        ''' A caller using this pair must call EndWS_GetInvoice exactly once with the returned
        ''' IAsyncResult to obtain the InvoiceDTO array or the call's exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetInvoice(ByVal CompanyId As String, ByVal TenantId As String, ByVal Outstanding As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetInvoice
            Return MyBase.Channel.BeginWS_GetInvoice(CompanyId, TenantId, Outstanding, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the invoice call and returns its InvoiceDTO array. A service fault or transport
        ''' error is thrown here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetInvoice(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.InvoiceDTO() Implements WS_GetPropertyRef.WS_BMSSoap.EndWS_GetInvoice
            Return MyBase.Channel.EndWS_GetInvoice(result)
        End Function
        
    End Class
    
End Namespace
