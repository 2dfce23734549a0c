' Wraps a SOAP service contract in a WCF client so callers can reach each remote operation in up
' to three ways: a blocking call, a Begin/End pair, or an event-based Async method. The blocking
' and Begin/End members forward straight to the channel held by the ClientBase base class. Each
' event-based Async method gives ClientBase.InvokeAsync a positional argument array and three
' cached private delegates: a begin adapter that unpacks the array into a Begin call, an end
' adapter that boxes the End result into a one-element array, and a completion handler that raises
' the matching Completed event. The order in which each Async method packs its arguments must
' match the indexes its begin adapter reads.
Imports System.ServiceModel

Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' Runs as the completion callback given to InvokeAsync, which passes its own
        ''' InvokeAsyncCompletedEventArgs as the state object. This handler turns that general
        ''' result into the operation-specific args before raising the event.
        ''' </summary>
        Private Sub OnWS_ChangePasswordHDCompleted(ByVal state As Object)
            ' WS_ChangePasswordHDCompletedEvent is the hidden backing field VB creates for the
            ' event. It is Nothing while no handler is attached, and in that case the result, any
            ' error in e.Error and the user state are all dropped without notice.
            If (Not (Me.WS_ChangePasswordHDCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A failed
                ' call still raises the event with e.Error set, so handlers should inspect Error
                ' before using the results.
                RaiseEvent WS_ChangePasswordHDCompleted(Me, New WS_ChangePasswordHDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state. Completions from overlapping
        ''' calls made through this overload therefore cannot be told apart by UserState.
        ''' </summary>
        Public Sub WS_ChangePasswordHDAsync(ByVal CoId As String, ByVal CdId As String, ByVal EmailId As String, ByVal Password As String, ByVal EmplId As String, ByVal OldPassword As String)
            Me.WS_ChangePasswordHDAsync(CoId, CdId, EmailId, Password, EmplId, OldPassword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the password change without blocking and returns at once. The outcome arrives
        ''' later through WS_ChangePasswordHDCompleted, which InvokeAsync posts to the
        ''' synchronization context captured when this method was called, for example a UI thread.
        ''' </summary>
        Public Sub WS_ChangePasswordHDAsync(ByVal CoId As String, ByVal CdId As String, ByVal EmailId As String, ByVal Password As String, ByVal EmplId As String, ByVal OldPassword As String, ByVal userState As Object)
            ' Each adapter delegate is built on first use and kept in a field, so later calls on
            ' the same client reuse it instead of allocating a new one.
            If (Me.onBeginWS_ChangePasswordHDDelegate Is Nothing) Then
                Me.onBeginWS_ChangePasswordHDDelegate = AddressOf Me.OnBeginWS_ChangePasswordHD
            End If
            If (Me.onEndWS_ChangePasswordHDDelegate Is Nothing) Then
                Me.onEndWS_ChangePasswordHDDelegate = AddressOf Me.OnEndWS_ChangePasswordHD
            End If
            If (Me.onWS_ChangePasswordHDCompletedDelegate Is Nothing) Then
                Me.onWS_ChangePasswordHDCompletedDelegate = AddressOf Me.OnWS_ChangePasswordHDCompleted
            End If
            ' The six values are packed in parameter order, so Password sits at index 3 and
            ' OldPassword at index 5. The begin adapter must read them back at the same indexes.
            ' Because every value is a String, a mismatch would swap the new and old password with
            ' no compile or cast error.
            MyBase.InvokeAsync(Me.onBeginWS_ChangePasswordHDDelegate, New Object() {CoId, CdId, EmailId, Password, EmplId, OldPassword}, Me.onEndWS_ChangePasswordHDDelegate, Me.onWS_ChangePasswordHDCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends CoId and NewsCd over the client's channel and waits for the
        ''' NewsDTO array. Transport and service faults surface here as exceptions rather than
        ''' through an event.
        ''' </summary>
        Public Function WS_GetNews(ByVal CoId As String, ByVal NewsCd As String) As BPM00100Front.WS_GetPropertyRef.NewsDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetNews
            Return MyBase.Channel.WS_GetNews(CoId, NewsCd)
        End Function
        
        ''' <summary>
        ''' The Advanced attribute hides this from normal IntelliSense. The IAsyncResult it returns
        ''' must later be handed to EndWS_GetNews to obtain the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetNews(ByVal CoId As String, ByVal NewsCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetNews
            Return MyBase.Channel.BeginWS_GetNews(CoId, NewsCd, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call tied to result completes, then returns its NewsDTO array or
        ''' rethrows the failure that call produced.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetNews(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.NewsDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetNews
            Return MyBase.Channel.EndWS_GetNews(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter handed to InvokeAsync. inValues is the array built in WS_GetNewsAsync, so
        ''' index 0 is CoId and index 1 is NewsCd. The callback and asyncState come from InvokeAsync
        ''' and are passed on untouched so the base class can finish the operation.
        ''' </summary>
        Private Function OnBeginWS_GetNews(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim NewsCd As String = CType(inValues(1),String)
            Return Me.BeginWS_GetNews(CoId, NewsCd, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter that wraps the returned array in a one-element Object array, because
        ''' InvokeAsync reports outputs as an array; that array becomes e.Results in
        ''' OnWS_GetNewsCompleted. An exception thrown by EndWS_GetNews is caught by the base class
        ''' and reported as e.Error instead.
        ''' </summary>
        Private Function OnEndWS_GetNews(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.NewsDTO() = Me.EndWS_GetNews(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion handler for the news call. It does nothing when no handler is subscribed to
        ''' WS_GetNewsCompleted.
        ''' </summary>
        Private Sub OnWS_GetNewsCompleted(ByVal state As Object)
            If (Not (Me.WS_GetNewsCompletedEvent) Is Nothing) Then
                ' The cast depends on InvokeAsync passing its completed-event args as the state
                ' object.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Hands e.Results, the one-element array built by OnEndWS_GetNews, to the typed
                ' args together with the error, the cancel flag and the caller's user state.
                RaiseEvent WS_GetNewsCompleted(Me, New WS_GetNewsCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards Nothing as the user state.
        ''' </summary>
        Public Sub WS_GetNewsAsync(ByVal CoId As String, ByVal NewsCd As String)
            Me.WS_GetNewsAsync(CoId, NewsCd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Wires up the three news adapters on first use, then queues the call. It returns
        ''' immediately, and the NewsDTO array is delivered later via WS_GetNewsCompleted.
        ''' </summary>
        Public Sub WS_GetNewsAsync(ByVal CoId As String, ByVal NewsCd As String, ByVal userState As Object)
            If (Me.onBeginWS_GetNewsDelegate Is Nothing) Then
                Me.onBeginWS_GetNewsDelegate = AddressOf Me.OnBeginWS_GetNews
            End If
            If (Me.onEndWS_GetNewsDelegate Is Nothing) Then
                Me.onEndWS_GetNewsDelegate = AddressOf Me.OnEndWS_GetNews
            End If
            If (Me.onWS_GetNewsCompletedDelegate Is Nothing) Then
                Me.onWS_GetNewsCompletedDelegate = AddressOf Me.OnWS_GetNewsCompleted
            End If
            ' The array order {CoId, NewsCd} fixes the indexes OnBeginWS_GetNews reads. Swapping
            ' the two here would send NewsCd as the company value with no error raised.
            MyBase.InvokeAsync(Me.onBeginWS_GetNewsDelegate, New Object() {CoId, NewsCd}, Me.onEndWS_GetNewsDelegate, Me.onWS_GetNewsCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking query that returns CSHeaderDTO rows. All four inputs, including Outstanding,
        ''' are sent as Strings exactly as given, with no conversion on this side.
        ''' </summary>
        Public Function WS_GetCustomerServiceHeader(ByVal CoId As String, ByVal TenantId As String, ByVal CallNo As String, ByVal Outstanding As String) As BPM00100Front.WS_GetPropertyRef.CSHeaderDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetCustomerServiceHeader
            Return MyBase.Channel.WS_GetCustomerServiceHeader(CoId, TenantId, CallNo, Outstanding)
        End Function
        
        ''' <summary>
        ''' Starts the header query. Keep the returned IAsyncResult for
        ''' EndWS_GetCustomerServiceHeader.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetCustomerServiceHeader(ByVal CoId As String, ByVal TenantId As String, ByVal CallNo As String, ByVal Outstanding As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetCustomerServiceHeader
            Return MyBase.Channel.BeginWS_GetCustomerServiceHeader(CoId, TenantId, CallNo, Outstanding, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the header query started by BeginWS_GetCustomerServiceHeader and returns its
        ''' rows, or rethrows that call's failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetCustomerServiceHeader(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.CSHeaderDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetCustomerServiceHeader
            Return MyBase.Channel.EndWS_GetCustomerServiceHeader(result)
        End Function
        
        ''' <summary>
        ''' Reads four positional values. For example, after WS_GetCustomerServiceHeaderAsync("C1",
        ''' "T9", "N5", "Y"), index 1 yields "T9" as TenantId, index 2 yields "N5" as CallNo and
        ''' index 3 yields "Y" as Outstanding.
        ''' </summary>
        Private Function OnBeginWS_GetCustomerServiceHeader(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim TenantId As String = CType(inValues(1),String)
            Dim CallNo As String = CType(inValues(2),String)
            Dim Outstanding As String = CType(inValues(3),String)
            Return Me.BeginWS_GetCustomerServiceHeader(CoId, TenantId, CallNo, Outstanding, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the CSHeaderDTO array as the sole output. If the service returns Nothing, the
        ''' result is a one-element array holding Nothing, not an empty array, so handlers should
        ''' check the array value itself for Nothing.
        ''' </summary>
        Private Function OnEndWS_GetCustomerServiceHeader(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.CSHeaderDTO() = Me.EndWS_GetCustomerServiceHeader(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Skipped entirely when no handler is attached, so a failed header query with no
        ''' subscriber leaves no trace.
        ''' </summary>
        Private Sub OnWS_GetCustomerServiceHeaderCompleted(ByVal state As Object)
            If (Not (Me.WS_GetCustomerServiceHeaderCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetCustomerServiceHeaderCompleted(Me, New WS_GetCustomerServiceHeaderCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Sub WS_GetCustomerServiceHeaderAsync(ByVal CoId As String, ByVal TenantId As String, ByVal CallNo As String, ByVal Outstanding As String)
            Me.WS_GetCustomerServiceHeaderAsync(CoId, TenantId, CallNo, Outstanding, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking header query. Once the first call runs, the delegate fields stay set for
        ''' the lifetime of this client instance.
        ''' </summary>
        Public Sub WS_GetCustomerServiceHeaderAsync(ByVal CoId As String, ByVal TenantId As String, ByVal CallNo As String, ByVal Outstanding As String, ByVal userState As Object)
            If (Me.onBeginWS_GetCustomerServiceHeaderDelegate Is Nothing) Then
                Me.onBeginWS_GetCustomerServiceHeaderDelegate = AddressOf Me.OnBeginWS_GetCustomerServiceHeader
            End If
            If (Me.onEndWS_GetCustomerServiceHeaderDelegate Is Nothing) Then
                Me.onEndWS_GetCustomerServiceHeaderDelegate = AddressOf Me.OnEndWS_GetCustomerServiceHeader
            End If
            If (Me.onWS_GetCustomerServiceHeaderCompletedDelegate Is Nothing) Then
                Me.onWS_GetCustomerServiceHeaderCompletedDelegate = AddressOf Me.OnWS_GetCustomerServiceHeaderCompleted
            End If
            ' The four strings are packed in the order OnBeginWS_GetCustomerServiceHeader reads
            ' them: 0 CoId, 1 TenantId, 2 CallNo, 3 Outstanding.
            MyBase.InvokeAsync(Me.onBeginWS_GetCustomerServiceHeaderDelegate, New Object() {CoId, TenantId, CallNo, Outstanding}, Me.onEndWS_GetCustomerServiceHeaderDelegate, Me.onWS_GetCustomerServiceHeaderCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking unit lookup narrowed by company, property, building, floor and tenant. It
        ''' returns the UnitDTO array as received from the service.
        ''' </summary>
        Public Function WS_GetUnit(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal TenantId As String) As BPM00100Front.WS_GetPropertyRef.UnitDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetUnit
            Return MyBase.Channel.WS_GetUnit(CoId, PropertyId, BuildingId, FloorId, TenantId)
        End Function
        
        ''' <summary>
        ''' Starts the unit lookup with the same five strings plus the callback and state that
        ''' EndWS_GetUnit's caller will use.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetUnit(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetUnit
            Return MyBase.Channel.BeginWS_GetUnit(CoId, PropertyId, BuildingId, FloorId, TenantId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the unit lookup tied to result and returns its UnitDTO array.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetUnit(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.UnitDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetUnit
            Return MyBase.Channel.EndWS_GetUnit(result)
        End Function
        
        ''' <summary>
        ''' Unpacks five values. Index 3 is FloorId and index 4 is TenantId, matching the array in
        ''' WS_GetUnitAsync. Adding a parameter means updating this adapter, that array and the
        ''' Begin call together.
        ''' </summary>
        Private Function OnBeginWS_GetUnit(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim PropertyId As String = CType(inValues(1),String)
            Dim BuildingId As String = CType(inValues(2),String)
            Dim FloorId As String = CType(inValues(3),String)
            Dim TenantId As String = CType(inValues(4),String)
            Return Me.BeginWS_GetUnit(CoId, PropertyId, BuildingId, FloorId, TenantId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns {retVal} so InvokeAsync can hand it to OnWS_GetUnitCompleted as e.Results.
        ''' </summary>
        Private Function OnEndWS_GetUnit(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.UnitDTO() = Me.EndWS_GetUnit(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetUnitCompleted only when at least one handler is attached. Errors from the
        ''' lookup travel in the args rather than being thrown here.
        ''' </summary>
        Private Sub OnWS_GetUnitCompleted(ByVal state As Object)
            If (Not (Me.WS_GetUnitCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetUnitCompleted(Me, New WS_GetUnitCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state, so callers that start several unit lookups at once
        ''' should use the other overload.
        ''' </summary>
        Public Sub WS_GetUnitAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal TenantId As String)
            Me.WS_GetUnitAsync(CoId, PropertyId, BuildingId, FloorId, TenantId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the unit lookup. Overlapping calls on one client share the same cached delegates
        ''' and can be told apart only by the userState each passes.
        ''' </summary>
        Public Sub WS_GetUnitAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal TenantId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetUnitDelegate Is Nothing) Then
                Me.onBeginWS_GetUnitDelegate = AddressOf Me.OnBeginWS_GetUnit
            End If
            If (Me.onEndWS_GetUnitDelegate Is Nothing) Then
                Me.onEndWS_GetUnitDelegate = AddressOf Me.OnEndWS_GetUnit
            End If
            If (Me.onWS_GetUnitCompletedDelegate Is Nothing) Then
                Me.onWS_GetUnitCompletedDelegate = AddressOf Me.OnWS_GetUnitCompleted
            End If
            ' InvokeAsync calls the begin adapter now. When the reply arrives, it calls the end
            ' adapter and then the completion handler.
            MyBase.InvokeAsync(Me.onBeginWS_GetUnitDelegate, New Object() {CoId, PropertyId, BuildingId, FloorId, TenantId}, Me.onEndWS_GetUnitDelegate, Me.onWS_GetUnitCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking member lookup. The first argument is named CompanyId here while several other
        ''' operations in this client call it CoId; either way it goes to the channel unchanged.
        ''' </summary>
        Public Function WS_GetMember(ByVal CompanyId As String, ByVal TenantId As String) As BPM00100Front.WS_GetPropertyRef.MemberDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetMember
            Return MyBase.Channel.WS_GetMember(CompanyId, TenantId)
        End Function
        
        ''' <summary>
        ''' Starts the member lookup. The returned IAsyncResult is the only handle EndWS_GetMember
        ''' accepts.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetMember(ByVal CompanyId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetMember
            Return MyBase.Channel.BeginWS_GetMember(CompanyId, TenantId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the MemberDTO array for the call tied to result, or rethrows that call's
        ''' failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetMember(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.MemberDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetMember
            Return MyBase.Channel.EndWS_GetMember(result)
        End Function
        
        ''' <summary>
        ''' Index 0 is CompanyId and index 1 is TenantId, as packed by WS_GetMemberAsync.
        ''' </summary>
        Private Function OnBeginWS_GetMember(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim TenantId As String = CType(inValues(1),String)
            Return Me.BeginWS_GetMember(CompanyId, TenantId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the member array as the single output that becomes e.Results.
        ''' </summary>
        Private Function OnEndWS_GetMember(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.MemberDTO() = Me.EndWS_GetMember(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetMemberCompleted with the member array, any error, the cancel flag and the
        ''' caller's user state, but only if a handler is attached.
        ''' </summary>
        Private Sub OnWS_GetMemberCompleted(ByVal state As Object)
            If (Not (Me.WS_GetMemberCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetMemberCompleted(Me, New WS_GetMemberCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Sub WS_GetMemberAsync(ByVal CompanyId As String, ByVal TenantId As String)
            Me.WS_GetMemberAsync(CompanyId, TenantId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the member adapters on first use and queues the call without blocking.
        ''' </summary>
        Public Sub WS_GetMemberAsync(ByVal CompanyId As String, ByVal TenantId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetMemberDelegate Is Nothing) Then
                Me.onBeginWS_GetMemberDelegate = AddressOf Me.OnBeginWS_GetMember
            End If
            If (Me.onEndWS_GetMemberDelegate Is Nothing) Then
                Me.onEndWS_GetMemberDelegate = AddressOf Me.OnEndWS_GetMember
            End If
            If (Me.onWS_GetMemberCompletedDelegate Is Nothing) Then
                Me.onWS_GetMemberCompletedDelegate = AddressOf Me.OnWS_GetMemberCompleted
            End If
            ' {CompanyId, TenantId} must stay in this order to match OnBeginWS_GetMember.
            MyBase.InvokeAsync(Me.onBeginWS_GetMemberDelegate, New Object() {CompanyId, TenantId}, Me.onEndWS_GetMemberDelegate, Me.onWS_GetMemberCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Single-argument lookup: CareCategoryId is the only input, and the reply is a
        ''' CallerCategoryDTO array.
        ''' </summary>
        Public Function WS_GetCareType(ByVal CareCategoryId As String) As BPM00100Front.WS_GetPropertyRef.CallerCategoryDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetCareType
            Return MyBase.Channel.WS_GetCareType(CareCategoryId)
        End Function
        
        ''' <summary>
        ''' Starts the care-type lookup for one CareCategoryId.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetCareType(ByVal CareCategoryId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetCareType
            Return MyBase.Channel.BeginWS_GetCareType(CareCategoryId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the care-type lookup and returns its CallerCategoryDTO array.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetCareType(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.CallerCategoryDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetCareType
            Return MyBase.Channel.EndWS_GetCareType(result)
        End Function
        
        ''' <summary>
        ''' With one argument the array has length 1, and index 0 is CareCategoryId.
        ''' </summary>
        Private Function OnBeginWS_GetCareType(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CareCategoryId As String = CType(inValues(0),String)
            Return Me.BeginWS_GetCareType(CareCategoryId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the CallerCategoryDTO array so InvokeAsync can report it as e.Results.
        ''' </summary>
        Private Function OnEndWS_GetCareType(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.CallerCategoryDTO() = Me.EndWS_GetCareType(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' No-op without subscribers; otherwise it forwards the boxed result and any error to
        ''' WS_GetCareTypeCompleted.
        ''' </summary>
        Private Sub OnWS_GetCareTypeCompleted(ByVal state As Object)
            If (Not (Me.WS_GetCareTypeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetCareTypeCompleted(Me, New WS_GetCareTypeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Sub WS_GetCareTypeAsync(ByVal CareCategoryId As String)
            Me.WS_GetCareTypeAsync(CareCategoryId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Wires up the care-type adapters on first use, then starts the call.
        ''' </summary>
        Public Sub WS_GetCareTypeAsync(ByVal CareCategoryId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetCareTypeDelegate Is Nothing) Then
                Me.onBeginWS_GetCareTypeDelegate = AddressOf Me.OnBeginWS_GetCareType
            End If
            If (Me.onEndWS_GetCareTypeDelegate Is Nothing) Then
                Me.onEndWS_GetCareTypeDelegate = AddressOf Me.OnEndWS_GetCareType
            End If
            If (Me.onWS_GetCareTypeCompletedDelegate Is Nothing) Then
                Me.onWS_GetCareTypeCompletedDelegate = AddressOf Me.OnWS_GetCareTypeCompleted
            End If
            ' A one-element array is still needed, because InvokeAsync always takes inputs as an
            ' Object array.
            MyBase.InvokeAsync(Me.onBeginWS_GetCareTypeDelegate, New Object() {CareCategoryId}, Me.onEndWS_GetCareTypeDelegate, Me.onWS_GetCareTypeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking priority lookup keyed by PriorityId, returning a PriorityDTO array.
        ''' </summary>
        Public Function WS_GetPriority(ByVal PriorityId As String) As BPM00100Front.WS_GetPropertyRef.PriorityDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetPriority
            Return MyBase.Channel.WS_GetPriority(PriorityId)
        End Function
        
        ''' <summary>
        ''' Starts the priority lookup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetPriority(ByVal PriorityId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetPriority
            Return MyBase.Channel.BeginWS_GetPriority(PriorityId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the priority lookup tied to result.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetPriority(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.PriorityDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetPriority
            Return MyBase.Channel.EndWS_GetPriority(result)
        End Function
        
        ''' <summary>
        ''' Index 0 of the one-element array built by WS_GetPriorityAsync is PriorityId.
        ''' </summary>
        Private Function OnBeginWS_GetPriority(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim PriorityId As String = CType(inValues(0),String)
            Return Me.BeginWS_GetPriority(PriorityId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the PriorityDTO array as the sole output.
        ''' </summary>
        Private Function OnEndWS_GetPriority(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.PriorityDTO() = Me.EndWS_GetPriority(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Forwards the result to WS_GetPriorityCompleted subscribers, if there are any.
        ''' </summary>
        Private Sub OnWS_GetPriorityCompleted(ByVal state As Object)
            If (Not (Me.WS_GetPriorityCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetPriorityCompleted(Me, New WS_GetPriorityCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Sub WS_GetPriorityAsync(ByVal PriorityId As String)
            Me.WS_GetPriorityAsync(PriorityId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the priority adapters on first use and queues the lookup.
        ''' </summary>
        Public Sub WS_GetPriorityAsync(ByVal PriorityId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetPriorityDelegate Is Nothing) Then
                Me.onBeginWS_GetPriorityDelegate = AddressOf Me.OnBeginWS_GetPriority
            End If
            If (Me.onEndWS_GetPriorityDelegate Is Nothing) Then
                Me.onEndWS_GetPriorityDelegate = AddressOf Me.OnEndWS_GetPriority
            End If
            If (Me.onWS_GetPriorityCompletedDelegate Is Nothing) Then
                Me.onWS_GetPriorityCompletedDelegate = AddressOf Me.OnWS_GetPriorityCompleted
            End If
            ' The single PriorityId is wrapped in an array to match the InvokeAsync input shape.
            MyBase.InvokeAsync(Me.onBeginWS_GetPriorityDelegate, New Object() {PriorityId}, Me.onEndWS_GetPriorityDelegate, Me.onWS_GetPriorityCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call-type lookup by company and call type, returning a CallTypeDTO array.
        ''' </summary>
        Public Function WS_GetCallType(ByVal CompanyId As String, ByVal CallTypeId As String) As BPM00100Front.WS_GetPropertyRef.CallTypeDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetCallType
            Return MyBase.Channel.WS_GetCallType(CompanyId, CallTypeId)
        End Function
        
        ''' <summary>
        ''' Starts the call-type lookup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetCallType(ByVal CompanyId As String, ByVal CallTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetCallType
            Return MyBase.Channel.BeginWS_GetCallType(CompanyId, CallTypeId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call-type lookup and returns its array, or rethrows that call's failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetCallType(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.CallTypeDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetCallType
            Return MyBase.Channel.EndWS_GetCallType(result)
        End Function
        
        ''' <summary>
        ''' Index 0 is CompanyId and index 1 is CallTypeId, mirroring WS_GetCallTypeAsync.
        ''' </summary>
        Private Function OnBeginWS_GetCallType(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim CallTypeId As String = CType(inValues(1),String)
            Return Me.BeginWS_GetCallType(CompanyId, CallTypeId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the CallTypeDTO array for e.Results.
        ''' </summary>
        Private Function OnEndWS_GetCallType(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.CallTypeDTO() = Me.EndWS_GetCallType(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetCallTypeCompleted when handlers exist; otherwise the outcome is discarded.
        ''' </summary>
        Private Sub OnWS_GetCallTypeCompleted(ByVal state As Object)
            If (Not (Me.WS_GetCallTypeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetCallTypeCompleted(Me, New WS_GetCallTypeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state.
        ''' </summary>
        Public Sub WS_GetCallTypeAsync(ByVal CompanyId As String, ByVal CallTypeId As String)
            Me.WS_GetCallTypeAsync(CompanyId, CallTypeId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the call-type adapters on first use and starts the lookup without blocking.
        ''' </summary>
        Public Sub WS_GetCallTypeAsync(ByVal CompanyId As String, ByVal CallTypeId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetCallTypeDelegate Is Nothing) Then
                Me.onBeginWS_GetCallTypeDelegate = AddressOf Me.OnBeginWS_GetCallType
            End If
            If (Me.onEndWS_GetCallTypeDelegate Is Nothing) Then
                Me.onEndWS_GetCallTypeDelegate = AddressOf Me.OnEndWS_GetCallType
            End If
            If (Me.onWS_GetCallTypeCompletedDelegate Is Nothing) Then
                Me.onWS_GetCallTypeCompletedDelegate = AddressOf Me.OnWS_GetCallTypeCompleted
            End If
            ' The argument order here fixes the indexes read in OnBeginWS_GetCallType.
            MyBase.InvokeAsync(Me.onBeginWS_GetCallTypeDelegate, New Object() {CompanyId, CallTypeId}, Me.onEndWS_GetCallTypeDelegate, Me.onWS_GetCallTypeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking create call that sends seventeen String fields in the order the contract
        ''' declares and returns a StatusDTO array. Because every field is a String, swapping
        ''' adjacent arguments such as UnitId and AUnitId, or ImageFile2 and ImageFile3, compiles
        ''' cleanly and sends the wrong data.
        ''' </summary>
        Public Function WS_CreateCARE(ByVal CompanyId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal TenantId As String, ByVal CallerName As String, ByVal CallerCategory As String, ByVal Description As String, ByVal CalltypeId As String, ByVal Priority As String, ByVal ImageFile As String, ByVal ImageFile2 As String, ByVal ImageFile3 As String, ByVal UserId As String, ByVal AssetCd As String) As BPM00100Front.WS_GetPropertyRef.StatusDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_CreateCARE
            Return MyBase.Channel.WS_CreateCARE(CompanyId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, TenantId, CallerName, CallerCategory, Description, CalltypeId, Priority, ImageFile, ImageFile2, ImageFile3, UserId, AssetCd)
        End Function
        
        ''' <summary>
        ''' Starts the create call with the same seventeen fields, followed by callback and
        ''' asyncState. The argument order passed to the channel must match the contract exactly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_CreateCARE(ByVal CompanyId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal TenantId As String, ByVal CallerName As String, ByVal CallerCategory As String, ByVal Description As String, ByVal CalltypeId As String, ByVal Priority As String, ByVal ImageFile As String, ByVal ImageFile2 As String, ByVal ImageFile3 As String, ByVal UserId As String, ByVal AssetCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_CreateCARE
            Return MyBase.Channel.BeginWS_CreateCARE(CompanyId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, TenantId, CallerName, CallerCategory, Description, CalltypeId, Priority, ImageFile, ImageFile2, ImageFile3, UserId, AssetCd, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the create call and returns its StatusDTO array. Call it once for each
        ''' IAsyncResult returned by BeginWS_CreateCARE.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_CreateCARE(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.StatusDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_CreateCARE
            Return MyBase.Channel.EndWS_CreateCARE(result)
        End Function
        
    End Class
    
End Namespace
