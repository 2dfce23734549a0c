' Wraps the remote SOAP operations for payments, payment records, malls, channels, user levels,
' uploads and push messages in a client that offers a blocking call, a Begin/End pair and an
' event-based Async call for each. Blocking and Begin/End calls go straight to the channel that
' the ClientBase base class manages. Each Async call packs its arguments into an object array and
' hands it to ClientBase.InvokeAsync with three delegates. The OnBegin delegate unpacks the array
' and starts the Begin call, the OnEnd delegate wraps the End result in a one-element array, and
' the OnCompleted delegate raises the matching Completed event. The three delegates are created on
' first use and cached in fields shared by all later Async calls of the same operation.
Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' InvokeAsync calls this with the array built in WS_PaymentAsync, so the index of each
        ''' argument here must match its position in that array. Swapping two entries there would
        ''' send values to the wrong SOAP parameters without any error, because every entry is a
        ''' String.
        ''' </summary>
        Private Function OnBeginWS_Payment(ByVal inValues As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' CType of a Nothing entry to String gives Nothing, so an argument the caller omitted
            ' reaches the service as a null value rather than failing here.
            Dim PayFlag As String = CType(inValues(0),String)
            Dim CompanyId As String = CType(inValues(1),String)
            Dim DeptCd As String = CType(inValues(2),String)
            Dim TrTyp As String = CType(inValues(3),String)
            Dim StrTyp As String = CType(inValues(4),String)
            Dim Refno As String = CType(inValues(5),String)
            Dim Amount As String = CType(inValues(6),String)
            Dim RemainingAmount As String = CType(inValues(7),String)
            Dim Transidmerchant As String = CType(inValues(8),String)
            Dim UserId As String = CType(inValues(9),String)
            Dim EmailId As String = CType(inValues(10),String)
            ' The callback and asyncState come from InvokeAsync itself, not from the caller. They
            ' let the base class find the matching OnEnd delegate and completion handler once the
            ' reply arrives.
            Return Me.BeginWS_Payment(PayFlag, CompanyId, DeptCd, TrTyp, StrTyp, Refno, Amount, RemainingAmount, Transidmerchant, UserId, EmailId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this once the reply has arrived. It expects an object array, so the
        ''' single StatusDTO array is wrapped as element 0; the event args later read the result
        ''' from that same slot.
        ''' </summary>
        Private Function OnEndWS_Payment(ByVal result As System.IAsyncResult) As Object()
            ' If the call faulted, EndWS_Payment throws here. InvokeAsync catches the exception
            ' and passes it on as the Error of the completed event args, so it does not reach the
            ' caller of WS_PaymentAsync directly.
            Dim retVal As BPM00100Front.WS_GetPropertyRef.StatusDTO() = Me.EndWS_Payment(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync posts this through the operation context it captured when the call started.
        ''' Handlers on a UI thread therefore run on that thread and can touch controls directly.
        ''' </summary>
        Private Sub OnWS_PaymentCompleted(ByVal state As Object)
            ' WS_PaymentCompletedEvent is the hidden field behind the WS_PaymentCompleted event,
            ' and it is Nothing when no handler is attached. In that case the result is dropped
            ' without building event args.
            If (Not (Me.WS_PaymentCompletedEvent) Is Nothing) Then
                ' The state object is always the InvokeAsyncCompletedEventArgs that InvokeAsync
                ' builds. Results is Nothing when Error is set, so handlers must check Error
                ' before they read the result.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Error, Cancelled and the caller's userState pass through unchanged, which lets a
                ' handler match a reply to the call that started it when several calls are
                ' outstanding.
                RaiseEvent WS_PaymentCompleted(Me, New WS_PaymentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shorthand overload that passes Nothing as userState. Use the other overload when several
        ''' payment calls can be in flight at once and their replies must be told apart.
        ''' </summary>
        Public Overloads Sub WS_PaymentAsync(ByVal PayFlag As String, ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal Amount As String, ByVal RemainingAmount As String, ByVal Transidmerchant As String, ByVal UserId As String, ByVal EmailId As String)
            Me.WS_PaymentAsync(PayFlag, CompanyId, DeptCd, TrTyp, StrTyp, Refno, Amount, RemainingAmount, Transidmerchant, UserId, EmailId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call and returns at once; the outcome arrives only through the
        ''' WS_PaymentCompleted event. Attach a handler before calling, or the reply is discarded.
        ''' </summary>
        Public Overloads Sub WS_PaymentAsync(ByVal PayFlag As String, ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal Amount As String, ByVal RemainingAmount As String, ByVal Transidmerchant As String, ByVal UserId As String, ByVal EmailId As String, ByVal userState As Object)
            ' Each of the three delegates is created on the first Async call and kept for later
            ' ones. The cached delegates are bound to this instance, so they keep calling its On
            ' methods.
            If (Me.onBeginWS_PaymentDelegate Is Nothing) Then
                Me.onBeginWS_PaymentDelegate = AddressOf Me.OnBeginWS_Payment
            End If
            If (Me.onEndWS_PaymentDelegate Is Nothing) Then
                Me.onEndWS_PaymentDelegate = AddressOf Me.OnEndWS_Payment
            End If
            If (Me.onWS_PaymentCompletedDelegate Is Nothing) Then
                Me.onWS_PaymentCompletedDelegate = AddressOf Me.OnWS_PaymentCompleted
            End If
            ' The order of the array here sets the indices that OnBeginWS_Payment reads. For
            ' example, PayFlag sits at index 0 and EmailId at index 10, so adding a parameter
            ' means changing both places together.
            MyBase.InvokeAsync(Me.onBeginWS_PaymentDelegate, New Object() {PayFlag, CompanyId, DeptCd, TrTyp, StrTyp, Refno, Amount, RemainingAmount, Transidmerchant, UserId, EmailId}, Me.onEndWS_PaymentDelegate, Me.onWS_PaymentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call: it waits on the channel until the service replies. A fault or transport
        ''' error is thrown to the caller as an exception.
        ''' </summary>
        Public Function WS_Pay(ByVal CoId As String, ByVal Transidmerchant As String, ByVal Amount As String, ByVal UserId As String) As BPM00100Front.WS_GetPropertyRef.PayDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_Pay
            ' MyBase.Channel is the proxy that ClientBase creates for the WS_BMSSoap contract. It
            ' is opened on first use if the client has not been opened yet.
            Return MyBase.Channel.WS_Pay(CoId, Transidmerchant, Amount, UserId)
        End Function
        
        ''' <summary>
        ''' Marked Advanced so that code completion hides it by default. Callers usually use
        ''' WS_PayAsync, which drives this method and EndWS_Pay for them.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_Pay(ByVal CoId As String, ByVal Transidmerchant As String, ByVal Amount As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_Pay
            ' The callback runs when the reply arrives, on a worker thread rather than a captured
            ' UI context. Its IAsyncResult must then be passed to EndWS_Pay.
            Return MyBase.Channel.BeginWS_Pay(CoId, Transidmerchant, Amount, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginWS_Pay on this client. It blocks if the
        ''' reply has not yet arrived and throws any fault the call produced.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_Pay(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.PayDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_Pay
            Return MyBase.Channel.EndWS_Pay(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the four values in the order WS_PayAsync packed them: index 0 CoId, 1
        ''' Transidmerchant, 2 Amount, 3 UserId.
        ''' </summary>
        Private Function OnBeginWS_Pay(ByVal inValues As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim Transidmerchant As String = CType(inValues(1),String)
            Dim Amount As String = CType(inValues(2),String)
            Dim UserId As String = CType(inValues(3),String)
            ' Goes through BeginWS_Pay rather than the channel directly, so the Async path and the
            ' Begin/End path share one entry point.
            Return Me.BeginWS_Pay(CoId, Transidmerchant, Amount, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the PayDTO array as element 0 so that the completion handler can find it in
        ''' Results.
        ''' </summary>
        Private Function OnEndWS_Pay(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.PayDTO() = Me.EndWS_Pay(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the context captured by WS_PayAsync. It does nothing when no handler is attached
        ''' to WS_PayCompleted.
        ''' </summary>
        Private Sub OnWS_PayCompleted(ByVal state As Object)
            If (Not (Me.WS_PayCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' The result travels inside e.Results, and a faulted or cancelled call still
                ' raises the event with Error or Cancelled set.
                RaiseEvent WS_PayCompleted(Me, New WS_PayCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers cannot tell apart two pay calls started this
        ''' way.
        ''' </summary>
        Public Overloads Sub WS_PayAsync(ByVal CoId As String, ByVal Transidmerchant As String, ByVal Amount As String, ByVal UserId As String)
            Me.WS_PayAsync(CoId, Transidmerchant, Amount, UserId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns before the service replies. The outcome is reported only through
        ''' WS_PayCompleted.
        ''' </summary>
        Public Overloads Sub WS_PayAsync(ByVal CoId As String, ByVal Transidmerchant As String, ByVal Amount As String, ByVal UserId As String, ByVal userState As Object)
            ' The delegates are created once and then reused, so repeated calls do not allocate
            ' new delegates.
            If (Me.onBeginWS_PayDelegate Is Nothing) Then
                Me.onBeginWS_PayDelegate = AddressOf Me.OnBeginWS_Pay
            End If
            If (Me.onEndWS_PayDelegate Is Nothing) Then
                Me.onEndWS_PayDelegate = AddressOf Me.OnEndWS_Pay
            End If
            If (Me.onWS_PayCompletedDelegate Is Nothing) Then
                Me.onWS_PayCompletedDelegate = AddressOf Me.OnWS_PayCompleted
            End If
            ' The four-element array must keep this order, because OnBeginWS_Pay reads its
            ' arguments back by fixed index.
            MyBase.InvokeAsync(Me.onBeginWS_PayDelegate, New Object() {CoId, Transidmerchant, Amount, UserId}, Me.onEndWS_PayDelegate, Me.onWS_PayCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking request for the MallDTO records that the service returns for the company and
        ''' property IDs.
        ''' </summary>
        Public Function WS_GetMall(ByVal CoId As String, ByVal PropertyId As String) As BPM00100Front.WS_GetPropertyRef.MallDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetMall
            Return MyBase.Channel.WS_GetMall(CoId, PropertyId)
        End Function
        
        ''' <summary>
        ''' Hidden from default code completion; WS_GetMallAsync wraps this method together with
        ''' EndWS_GetMall.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetMall(ByVal CoId As String, ByVal PropertyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetMall
            ' The channel reports completion through callback; the result must then be collected
            ' with EndWS_GetMall.
            Return MyBase.Channel.BeginWS_GetMall(CoId, PropertyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws any fault from the call, and blocks until the reply arrives if it has not yet
        ''' done so.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetMall(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.MallDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetMall
            Return MyBase.Channel.EndWS_GetMall(result)
        End Function
        
        ''' <summary>
        ''' Reads index 0 as CoId and index 1 as PropertyId, which matches the array that
        ''' WS_GetMallAsync builds.
        ''' </summary>
        Private Function OnBeginWS_GetMall(ByVal inValues As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim PropertyId As String = CType(inValues(1),String)
            Return Me.BeginWS_GetMall(CoId, PropertyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the MallDTO array in element 0 of the results array that InvokeAsync passes to the
        ''' completion handler.
        ''' </summary>
        Private Function OnEndWS_GetMall(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.MallDTO() = Me.EndWS_GetMall(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Turns the base class's completion state into a WS_GetMallCompleted event, and skips the
        ''' work when no one is listening.
        ''' </summary>
        Private Sub OnWS_GetMallCompleted(ByVal state As Object)
            If (Not (Me.WS_GetMallCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetMallCompleted(Me, New WS_GetMallCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload with no userState, for callers that never have more than one mall request
        ''' outstanding.
        ''' </summary>
        Public Overloads Sub WS_GetMallAsync(ByVal CoId As String, ByVal PropertyId As String)
            Me.WS_GetMallAsync(CoId, PropertyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the mall request without blocking; the data arrives through WS_GetMallCompleted.
        ''' </summary>
        Public Overloads Sub WS_GetMallAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetMallDelegate Is Nothing) Then
                Me.onBeginWS_GetMallDelegate = AddressOf Me.OnBeginWS_GetMall
            End If
            If (Me.onEndWS_GetMallDelegate Is Nothing) Then
                Me.onEndWS_GetMallDelegate = AddressOf Me.OnEndWS_GetMall
            End If
            If (Me.onWS_GetMallCompletedDelegate Is Nothing) Then
                Me.onWS_GetMallCompletedDelegate = AddressOf Me.OnWS_GetMallCompleted
            End If
            ' The two-element array sets the indices that OnBeginWS_GetMall reads, so the order of
            ' CoId and PropertyId must stay as it is.
            MyBase.InvokeAsync(Me.onBeginWS_GetMallDelegate, New Object() {CoId, PropertyId}, Me.onEndWS_GetMallDelegate, Me.onWS_GetMallCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking request for the ChannelDTO records that the service returns for a company and
        ''' mall. The result is typed as an array, so one call can return several records.
        ''' </summary>
        Public Function WS_GetChannel(ByVal CoId As String, ByVal MallId As String) As BPM00100Front.WS_GetPropertyRef.ChannelDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetChannel
            Return MyBase.Channel.WS_GetChannel(CoId, MallId)
        End Function
        
        ''' <summary>
        ''' Begin half of the channel lookup, hidden from default code completion. The Async path
        ''' uses it through OnBeginWS_GetChannel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetChannel(ByVal CoId As String, ByVal MallId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetChannel
            ' The reply has to be collected with EndWS_GetChannel, using the IAsyncResult returned
            ' here or given to callback.
            Return MyBase.Channel.BeginWS_GetChannel(CoId, MallId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the ChannelDTO array and throws any fault that the service or the transport
        ''' reported.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetChannel(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.ChannelDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetChannel
            Return MyBase.Channel.EndWS_GetChannel(result)
        End Function
        
        ''' <summary>
        ''' Index 0 is CoId and index 1 is MallId, the same order that WS_GetChannelAsync uses when
        ''' it builds the array.
        ''' </summary>
        Private Function OnBeginWS_GetChannel(ByVal inValues As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim MallId As String = CType(inValues(1),String)
            Return Me.BeginWS_GetChannel(CoId, MallId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the ChannelDTO array as element 0 of the results array.
        ''' </summary>
        Private Function OnEndWS_GetChannel(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.ChannelDTO() = Me.EndWS_GetChannel(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetChannelCompleted on the captured context with the results, error, cancel
        ''' flag and userState of the call.
        ''' </summary>
        Private Sub OnWS_GetChannelCompleted(ByVal state As Object)
            If (Not (Me.WS_GetChannelCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetChannelCompleted(Me, New WS_GetChannelCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub WS_GetChannelAsync(ByVal CoId As String, ByVal MallId As String)
            Me.WS_GetChannelAsync(CoId, MallId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking channel lookup; the result arrives only through the WS_GetChannelCompleted
        ''' event.
        ''' </summary>
        Public Overloads Sub WS_GetChannelAsync(ByVal CoId As String, ByVal MallId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetChannelDelegate Is Nothing) Then
                Me.onBeginWS_GetChannelDelegate = AddressOf Me.OnBeginWS_GetChannel
            End If
            If (Me.onEndWS_GetChannelDelegate Is Nothing) Then
                Me.onEndWS_GetChannelDelegate = AddressOf Me.OnEndWS_GetChannel
            End If
            If (Me.onWS_GetChannelCompletedDelegate Is Nothing) Then
                Me.onWS_GetChannelCompletedDelegate = AddressOf Me.OnWS_GetChannelCompleted
            End If
            ' Keep this array in step with OnBeginWS_GetChannel, which reads its values back by
            ' position.
            MyBase.InvokeAsync(Me.onBeginWS_GetChannelDelegate, New Object() {CoId, MallId}, Me.onEndWS_GetChannelDelegate, Me.onWS_GetChannelCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call whose reply is a single String rather than an array of records. The reply
        ''' is returned unchanged, without any parsing here.
        ''' </summary>
        Public Function WS_UserLevel(ByVal CoId As String, ByVal UserId As String, ByVal Code As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_UserLevel
            Return MyBase.Channel.WS_UserLevel(CoId, UserId, Code)
        End Function
        
        ''' <summary>
        ''' Begin half of the user-level call, for callers that manage the IAsyncResult themselves.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_UserLevel(ByVal CoId As String, ByVal UserId As String, ByVal Code As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_UserLevel
            ' Starts the call on the channel, which invokes callback when the reply arrives.
            Return MyBase.Channel.BeginWS_UserLevel(CoId, UserId, Code, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply is available and returns the service's String, or throws the
        ''' call's fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_UserLevel(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_UserLevel
            Return MyBase.Channel.EndWS_UserLevel(result)
        End Function
        
        ''' <summary>
        ''' Reads CoId, UserId and Code from indices 0, 1 and 2, the order set by WS_UserLevelAsync.
        ''' </summary>
        Private Function OnBeginWS_UserLevel(ByVal inValues As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim UserId As String = CType(inValues(1),String)
            Dim Code As String = CType(inValues(2),String)
            Return Me.BeginWS_UserLevel(CoId, UserId, Code, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A String result still has to be wrapped in an array, because InvokeAsync handles every
        ''' operation's results as an object array.
        ''' </summary>
        Private Function OnEndWS_UserLevel(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_UserLevel(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' No event args are built when no handler is attached to WS_UserLevelCompleted.
        ''' </summary>
        Private Sub OnWS_UserLevelCompleted(ByVal state As Object)
            If (Not (Me.WS_UserLevelCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_UserLevelCompleted(Me, New WS_UserLevelCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without userState; it forwards Nothing for it.
        ''' </summary>
        Public Overloads Sub WS_UserLevelAsync(ByVal CoId As String, ByVal UserId As String, ByVal Code As String)
            Me.WS_UserLevelAsync(CoId, UserId, Code, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the user-level call and returns at once; the String reply arrives in
        ''' WS_UserLevelCompleted.
        ''' </summary>
        Public Overloads Sub WS_UserLevelAsync(ByVal CoId As String, ByVal UserId As String, ByVal Code As String, ByVal userState As Object)
            If (Me.onBeginWS_UserLevelDelegate Is Nothing) Then
                Me.onBeginWS_UserLevelDelegate = AddressOf Me.OnBeginWS_UserLevel
            End If
            If (Me.onEndWS_UserLevelDelegate Is Nothing) Then
                Me.onEndWS_UserLevelDelegate = AddressOf Me.OnEndWS_UserLevel
            End If
            If (Me.onWS_UserLevelCompletedDelegate Is Nothing) Then
                Me.onWS_UserLevelCompletedDelegate = AddressOf Me.OnWS_UserLevelCompleted
            End If
            ' The three-element array must stay in the order that OnBeginWS_UserLevel reads.
            MyBase.InvokeAsync(Me.onBeginWS_UserLevelDelegate, New Object() {CoId, UserId, Code}, Me.onEndWS_UserLevelDelegate, Me.onWS_UserLevelCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends a type string and a message for the given company and user, and
        ''' returns the service's String reply as it stands.
        ''' </summary>
        Public Function WS_UpdateUpload(ByVal CoId As String, ByVal UserId As String, ByVal StrType As String, ByVal strMessage As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_UpdateUpload
            Return MyBase.Channel.WS_UpdateUpload(CoId, UserId, StrType, strMessage)
        End Function
        
        ''' <summary>
        ''' Begin half of the upload update, hidden from default code completion.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_UpdateUpload(ByVal CoId As String, ByVal UserId As String, ByVal StrType As String, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_UpdateUpload
            ' All four arguments and the callback go to the channel in the order that the contract
            ' declares.
            Return MyBase.Channel.BeginWS_UpdateUpload(CoId, UserId, StrType, strMessage, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String reply or throws the fault of the call. It must be given the
        ''' IAsyncResult from BeginWS_UpdateUpload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_UpdateUpload(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_UpdateUpload
            Return MyBase.Channel.EndWS_UpdateUpload(result)
        End Function
        
        ''' <summary>
        ''' Unpacks CoId, UserId, StrType and strMessage from indices 0 to 3.
        ''' </summary>
        Private Function OnBeginWS_UpdateUpload(ByVal inValues As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim UserId As String = CType(inValues(1),String)
            Dim StrType As String = CType(inValues(2),String)
            Dim strMessage As String = CType(inValues(3),String)
            Return Me.BeginWS_UpdateUpload(CoId, UserId, StrType, strMessage, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply as the only element of the results array.
        ''' </summary>
        Private Function OnEndWS_UpdateUpload(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_UpdateUpload(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_UpdateUploadCompleted on the context captured when the call started.
        ''' </summary>
        Private Sub OnWS_UpdateUploadCompleted(ByVal state As Object)
            If (Not (Me.WS_UpdateUploadCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_UpdateUploadCompleted(Me, New WS_UpdateUploadCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub WS_UpdateUploadAsync(ByVal CoId As String, ByVal UserId As String, ByVal StrType As String, ByVal strMessage As String)
            Me.WS_UpdateUploadAsync(CoId, UserId, StrType, strMessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking upload update; check Error in the Completed event before using the reply.
        ''' </summary>
        Public Overloads Sub WS_UpdateUploadAsync(ByVal CoId As String, ByVal UserId As String, ByVal StrType As String, ByVal strMessage As String, ByVal userState As Object)
            If (Me.onBeginWS_UpdateUploadDelegate Is Nothing) Then
                Me.onBeginWS_UpdateUploadDelegate = AddressOf Me.OnBeginWS_UpdateUpload
            End If
            If (Me.onEndWS_UpdateUploadDelegate Is Nothing) Then
                Me.onEndWS_UpdateUploadDelegate = AddressOf Me.OnEndWS_UpdateUpload
            End If
            If (Me.onWS_UpdateUploadCompletedDelegate Is Nothing) Then
                Me.onWS_UpdateUploadCompletedDelegate = AddressOf Me.OnWS_UpdateUploadCompleted
            End If
            ' The array order, CoId then UserId, StrType and strMessage, must match the indices in
            ' OnBeginWS_UpdateUpload.
            MyBase.InvokeAsync(Me.onBeginWS_UpdateUploadDelegate, New Object() {CoId, UserId, StrType, strMessage}, Me.onEndWS_UpdateUploadDelegate, Me.onWS_UpdateUploadCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends one message for the given company, tag and key. Badge is the
        ''' only Integer parameter, and the String reply from the service is returned as it stands.
        ''' </summary>
        Public Function WS_SendSingleMessage(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendSingleMessage
            Return MyBase.Channel.WS_SendSingleMessage(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId)
        End Function
        
        ''' <summary>
        ''' Begin half of the single-message send, for callers that handle the IAsyncResult
        ''' themselves.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendSingleMessage(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendSingleMessage
            ' The ten arguments go to the channel in contract order, and the last two are the
            ' callback and the async state.
            Return MyBase.Channel.BeginWS_SendSingleMessage(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the String reply, and blocks and throws exactly as the other End methods do.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendSingleMessage(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendSingleMessage
            Return MyBase.Channel.EndWS_SendSingleMessage(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the eight values in the order that WS_SendSingleMessageAsync packs them. Badge
        ''' at index 5 is the only value that is not a String.
        ''' </summary>
        Private Function OnBeginWS_SendSingleMessage(ByVal inValues As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim Title As String = CType(inValues(1),String)
            Dim Alert As String = CType(inValues(2),String)
            Dim Email As String = CType(inValues(3),String)
            Dim Vibrate As String = CType(inValues(4),String)
            ' Badge was boxed as an Integer when the array was built, so CType unboxes it. For
            ' example, a badge of 3 placed at index 5 comes back here as 3.
            Dim Badge As Integer = CType(inValues(5),Integer)
            Dim Tag As String = CType(inValues(6),String)
            Dim KeyId As String = CType(inValues(7),String)
            Return Me.BeginWS_SendSingleMessage(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply as element 0 for the completion handler.
        ''' </summary>
        Private Function OnEndWS_SendSingleMessage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendSingleMessage(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Turns the completion state into a WS_SendSingleMessageCompleted event, and does nothing
        ''' when no handler is attached.
        ''' </summary>
        Private Sub OnWS_SendSingleMessageCompleted(ByVal state As Object)
            If (Not (Me.WS_SendSingleMessageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendSingleMessageCompleted(Me, New WS_SendSingleMessageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards Nothing as userState, so replies to sends started through this overload cannot
        ''' be told apart.
        ''' </summary>
        Public Overloads Sub WS_SendSingleMessageAsync(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String)
            Me.WS_SendSingleMessageAsync(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns before the message is sent; the reply and any error arrive through
        ''' WS_SendSingleMessageCompleted.
        ''' </summary>
        Public Overloads Sub WS_SendSingleMessageAsync(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal userState As Object)
            ' The delegates are built on the first send and reused by every later send from this
            ' client.
            If (Me.onBeginWS_SendSingleMessageDelegate Is Nothing) Then
                Me.onBeginWS_SendSingleMessageDelegate = AddressOf Me.OnBeginWS_SendSingleMessage
            End If
            If (Me.onEndWS_SendSingleMessageDelegate Is Nothing) Then
                Me.onEndWS_SendSingleMessageDelegate = AddressOf Me.OnEndWS_SendSingleMessage
            End If
            If (Me.onWS_SendSingleMessageCompletedDelegate Is Nothing) Then
                Me.onWS_SendSingleMessageCompletedDelegate = AddressOf Me.OnWS_SendSingleMessageCompleted
            End If
            ' Badge is boxed into the object array here and unboxed at index 5 in
            ' OnBeginWS_SendSingleMessage, so the positions must stay in step.
            MyBase.InvokeAsync(Me.onBeginWS_SendSingleMessageDelegate, New Object() {CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId}, Me.onEndWS_SendSingleMessageDelegate, Me.onWS_SendSingleMessageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call with the same parameter list as WS_SendSingleMessage but routed to the
        ''' service's multiple-message operation. The String reply is returned as it stands.
        ''' </summary>
        Public Function WS_SendMultipleMessage(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendMultipleMessage
            Return MyBase.Channel.WS_SendMultipleMessage(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId)
        End Function
        
        ''' <summary>
        ''' Begin half of the multiple-message send, hidden from default code completion.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendMultipleMessage(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendMultipleMessage
            ' Passes all eight message arguments and the callback straight to the channel.
            Return MyBase.Channel.BeginWS_SendMultipleMessage(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String reply from the multiple-message operation or throws its fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendMultipleMessage(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendMultipleMessage
            Return MyBase.Channel.EndWS_SendMultipleMessage(result)
        End Function
        
        ''' <summary>
        ''' Uses the same eight-slot layout as the single-message unpacking, with Badge at index 5
        ''' as the only Integer.
        ''' </summary>
        Private Function OnBeginWS_SendMultipleMessage(ByVal inValues As Object(), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim Title As String = CType(inValues(1),String)
            Dim Alert As String = CType(inValues(2),String)
            Dim Email As String = CType(inValues(3),String)
            Dim Vibrate As String = CType(inValues(4),String)
            ' Unboxes the Integer badge. A non-Integer value in this slot would make CType throw
            ' before the request is sent.
            Dim Badge As Integer = CType(inValues(5),Integer)
            Dim Tag As String = CType(inValues(6),String)
            Dim KeyId As String = CType(inValues(7),String)
            Return Me.BeginWS_SendMultipleMessage(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply as element 0 of the results array.
        ''' </summary>
        Private Function OnEndWS_SendMultipleMessage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendMultipleMessage(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_SendMultipleMessageCompleted with the reply, error, cancel flag and userState,
        ''' and only when a handler is attached.
        ''' </summary>
        Private Sub OnWS_SendMultipleMessageCompleted(ByVal state As Object)
            If (Not (Me.WS_SendMultipleMessageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendMultipleMessageCompleted(Me, New WS_SendMultipleMessageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
