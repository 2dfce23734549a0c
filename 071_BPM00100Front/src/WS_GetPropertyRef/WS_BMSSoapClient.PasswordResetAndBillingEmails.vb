' Gives callers three ways to reach the remote SOAP operations for password resets and several
' kinds of e-mail send: a blocking call, a Begin/End pair in the IAsyncResult pattern, and an
' event-based Async method with a matching Completed event. The blocking and Begin/End members
' pass their arguments unchanged to MyBase.Channel, the proxy ClientBase builds for the WS_BMSSoap
' contract. For the event-based form, each Async method packs its arguments into an Object array
' and hands ClientBase.InvokeAsync three private callbacks. An OnBegin unpacks the array by
' position and calls the Begin member. An OnEnd calls the End member and wraps the reply in a
' one-element array. An On...Completed turns the completion state into typed event arguments and
' raises the event. These callback delegates live in per-operation fields that are created on
' first use and then reused, and the packing order in each Async method must match the unpacking
' order in its OnBegin.
Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' Starts the assignment e-mail send without blocking. ProcessId and SplitString are packed
        ''' at positions 0 and 1, and the begin callback bound below must read them in that order.
        ''' userState is not part of the array; it travels separately to the Completed event, so a
        ''' caller running several sends at once can tell the results apart.
        ''' </summary>
        Public Sub WS_SendEmailAssignmentAsync(ByVal ProcessId As String, ByVal SplitString As String, ByVal userState As Object)
            ' Each callback delegate is created only the first time it is needed and is then kept
            ' in its field, so later calls reuse the same delegate instead of allocating a new
            ' one.
            If (Me.onBeginWS_SendEmailAssignmentDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailAssignmentDelegate = AddressOf Me.OnBeginWS_SendEmailAssignment
            End If
            If (Me.onEndWS_SendEmailAssignmentDelegate Is Nothing) Then
                Me.onEndWS_SendEmailAssignmentDelegate = AddressOf Me.OnEndWS_SendEmailAssignment
            End If
            If (Me.onWS_SendEmailAssignmentCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailAssignmentCompletedDelegate = AddressOf Me.OnWS_SendEmailAssignmentCompleted
            End If
            ' InvokeAsync calls the begin delegate with the packed array and calls the end
            ' delegate when the reply arrives. It then runs the completed delegate with
            ' InvokeAsyncCompletedEventArgs through the synchronization context captured at the
            ' start, so a call begun on a UI thread reports back on that thread.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailAssignmentDelegate, New Object() {ProcessId, SplitString}, Me.onEndWS_SendEmailAssignmentDelegate, Me.onWS_SendEmailAssignmentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This is a blocking call. The calling thread waits until the service replies, and a fault
        ''' or communication failure surfaces here as an exception rather than through an event.
        ''' </summary>
        Public Function WS_ResetPassword(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String) As String Implements WS_BMSSoap.WS_ResetPassword
            ' Reading Channel makes ClientBase create the contract proxy if it does not exist yet;
            ' every synchronous and Begin/End member here goes through it.
            Return MyBase.Channel.WS_ResetPassword(CoId, EmailId, TenantId)
        End Function
        
        ''' <summary>
        ''' This is the begin half of the IAsyncResult pattern. The IAsyncResult it returns must
        ''' later be passed to EndWS_ResetPassword, which yields the String reply or rethrows the
        ''' failure. The Advanced browsable state hides the member from ordinary IntelliSense lists.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_ResetPassword(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_ResetPassword
            Return MyBase.Channel.BeginWS_ResetPassword(CoId, EmailId, TenantId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This is the end half of the pattern. It waits for the call started by
        ''' BeginWS_ResetPassword if that call has not finished yet, and it needs the exact
        ''' IAsyncResult that Begin returned on this client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_ResetPassword(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_ResetPassword
            Return MyBase.Channel.EndWS_ResetPassword(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the signature InvokeAsync expects for its begin step. It reads CoId,
        ''' EmailId and TenantId from positions 0, 1 and 2, which is the order WS_ResetPasswordAsync
        ''' packs them. Reordering either side would send the values swapped, with no error raised.
        ''' </summary>
        Private Function OnBeginWS_ResetPassword(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim EmailId As String = CType(inValues(1),String)
            Dim TenantId As String = CType(inValues(2),String)
            Return Me.BeginWS_ResetPassword(CoId, EmailId, TenantId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Runs after the reply arrives. If EndWS_ResetPassword throws, InvokeAsync catches the
        ''' exception and reports it as the Error of the completion arguments, so it does not escape
        ''' on a worker thread.
        ''' </summary>
        Private Function OnEndWS_ResetPassword(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_ResetPassword(result)
            ' The String reply becomes element 0 of a one-element array, and the typed event
            ' arguments read it back from Results at that position.
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Turns the untyped completion state into the typed WS_ResetPasswordCompleted event for
        ''' subscribers.
        ''' </summary>
        Private Sub OnWS_ResetPasswordCompleted(ByVal state As Object)
            ' WS_ResetPasswordCompletedEvent is the hidden field VB generates behind the
            ' WS_ResetPasswordCompleted event. It is Nothing while no handler is attached, and in
            ' that case the result is dropped without building any event arguments.
            If (Not (Me.WS_ResetPasswordCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync passes its InvokeAsyncCompletedEventArgs as
                ' this state. When Error is set, Results is Nothing, so handlers should check
                ' Error first.
                Dim e As System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged; the only
                ' change is the typed event-argument class around them.
                RaiseEvent WS_ResetPasswordCompleted(Me, New WS_ResetPasswordCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so Completed handlers see no
        ''' caller token.
        ''' </summary>
        Public Sub WS_ResetPasswordAsync(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String)
            Me.WS_ResetPasswordAsync(CoId, EmailId, TenantId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Packs three values at positions 0 to 2, matching the reads in OnBeginWS_ResetPassword.
        ''' </summary>
        Public Sub WS_ResetPasswordAsync(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String, ByVal userState As Object)
            If (Me.onBeginWS_ResetPasswordDelegate Is Nothing) Then
                Me.onBeginWS_ResetPasswordDelegate = AddressOf Me.OnBeginWS_ResetPassword
            End If
            If (Me.onEndWS_ResetPasswordDelegate Is Nothing) Then
                Me.onEndWS_ResetPasswordDelegate = AddressOf Me.OnEndWS_ResetPassword
            End If
            If (Me.onWS_ResetPasswordCompletedDelegate Is Nothing) Then
                Me.onWS_ResetPasswordCompletedDelegate = AddressOf Me.OnWS_ResetPasswordCompleted
            End If
            ' Each operation has its own three delegate fields, so calls to different operations
            ' complete through their own callbacks and raise only their own events.
            MyBase.InvokeAsync(Me.onBeginWS_ResetPasswordDelegate, New Object() {CoId, EmailId, TenantId}, Me.onEndWS_ResetPasswordDelegate, Me.onWS_ResetPasswordCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike WS_ResetPassword, this operation takes no tenant and returns an array of
        ''' StatusHDDTO rather than a single String.
        ''' </summary>
        Public Function WS_ResetPasswordHD(ByVal CoId As String, ByVal EmailId As String) As BPM00100Front.WS_GetPropertyRef.StatusHDDTO() Implements WS_BMSSoap.WS_ResetPasswordHD
            Return MyBase.Channel.WS_ResetPasswordHD(CoId, EmailId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_ResetPasswordHD(ByVal CoId As String, ByVal EmailId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_ResetPasswordHD
            Return MyBase.Channel.BeginWS_ResetPasswordHD(CoId, EmailId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_ResetPasswordHD(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.StatusHDDTO() Implements WS_BMSSoap.EndWS_ResetPasswordHD
            Return MyBase.Channel.EndWS_ResetPasswordHD(result)
        End Function
        
        ''' <summary>
        ''' Reads two values, CoId at position 0 and EmailId at position 1, in the order
        ''' WS_ResetPasswordHDAsync packs them.
        ''' </summary>
        Private Function OnBeginWS_ResetPasswordHD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim EmailId As String = CType(inValues(1),String)
            Return Me.BeginWS_ResetPasswordHD(CoId, EmailId, callback, asyncState)
        End Function
        
        Private Function OnEndWS_ResetPasswordHD(ByVal result As System.IAsyncResult) As Object()
            ' The whole StatusHDDTO array becomes element 0 of the returned Object array.
            ' Results(0) therefore holds the array itself, not its first record.
            Dim retVal() As BPM00100Front.WS_GetPropertyRef.StatusHDDTO = Me.EndWS_ResetPasswordHD(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_ResetPasswordHDCompleted(ByVal state As Object)
            ' Uses the same pattern as the reset-password completion: nothing is built or raised
            ' unless a handler is attached to WS_ResetPasswordHDCompleted.
            If (Not (Me.WS_ResetPasswordHDCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_ResetPasswordHDCompleted(Me, New WS_ResetPasswordHDCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without a caller token; it forwards Nothing as userState.
        ''' </summary>
        Public Sub WS_ResetPasswordHDAsync(ByVal CoId As String, ByVal EmailId As String)
            Me.WS_ResetPasswordHDAsync(CoId, EmailId, Nothing)
        End Sub
        
        ''' <summary>
        ''' For example, WS_ResetPasswordHDAsync(co, mail, token) packs {co, mail}. The token is not
        ''' in that array and reaches the Completed event only through UserState.
        ''' </summary>
        Public Sub WS_ResetPasswordHDAsync(ByVal CoId As String, ByVal EmailId As String, ByVal userState As Object)
            If (Me.onBeginWS_ResetPasswordHDDelegate Is Nothing) Then
                Me.onBeginWS_ResetPasswordHDDelegate = AddressOf Me.OnBeginWS_ResetPasswordHD
            End If
            If (Me.onEndWS_ResetPasswordHDDelegate Is Nothing) Then
                Me.onEndWS_ResetPasswordHDDelegate = AddressOf Me.OnEndWS_ResetPasswordHD
            End If
            If (Me.onWS_ResetPasswordHDCompletedDelegate Is Nothing) Then
                Me.onWS_ResetPasswordHDCompletedDelegate = AddressOf Me.OnWS_ResetPasswordHDCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginWS_ResetPasswordHDDelegate, New Object() {CoId, EmailId}, Me.onEndWS_ResetPasswordHDDelegate, Me.onWS_ResetPasswordHDCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking send with the same two-string request shape as the assignment and billing
        ''' sends, ProcessId plus SplitString, returning the service's String reply.
        ''' </summary>
        Public Function WS_SendEmailCare(ByVal ProcessId As String, ByVal SplitString As String) As String Implements WS_BMSSoap.WS_SendEmailCare
            Return MyBase.Channel.WS_SendEmailCare(ProcessId, SplitString)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailCare(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailCare
            Return MyBase.Channel.BeginWS_SendEmailCare(ProcessId, SplitString, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailCare(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailCare
            Return MyBase.Channel.EndWS_SendEmailCare(result)
        End Function
        
        ''' <summary>
        ''' Unpacks ProcessId from position 0 and SplitString from position 1, matching the array
        ''' built in WS_SendEmailCareAsync.
        ''' </summary>
        Private Function OnBeginWS_SendEmailCare(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim SplitString As String = CType(inValues(1),String)
            Return Me.BeginWS_SendEmailCare(ProcessId, SplitString, callback, asyncState)
        End Function
        
        Private Function OnEndWS_SendEmailCare(ByVal result As System.IAsyncResult) As Object()
            ' Exceptions thrown here become the Error of the completion arguments rather than
            ' propagating.
            Dim retVal As String = Me.EndWS_SendEmailCare(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_SendEmailCareCompleted only when a handler is attached, passing Results,
        ''' Error, Cancelled and UserState through from the completion state.
        ''' </summary>
        Private Sub OnWS_SendEmailCareCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailCareCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailCareCompleted(Me, New WS_SendEmailCareCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Sub WS_SendEmailCareAsync(ByVal ProcessId As String, ByVal SplitString As String)
            Me.WS_SendEmailCareAsync(ProcessId, SplitString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own delegate fields, separate from the other operations, so a Care call and a
        ''' Billing call in flight at the same time each complete through their own callbacks.
        ''' </summary>
        Public Sub WS_SendEmailCareAsync(ByVal ProcessId As String, ByVal SplitString As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailCareDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailCareDelegate = AddressOf Me.OnBeginWS_SendEmailCare
            End If
            If (Me.onEndWS_SendEmailCareDelegate Is Nothing) Then
                Me.onEndWS_SendEmailCareDelegate = AddressOf Me.OnEndWS_SendEmailCare
            End If
            If (Me.onWS_SendEmailCareCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailCareCompletedDelegate = AddressOf Me.OnWS_SendEmailCareCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailCareDelegate, New Object() {ProcessId, SplitString}, Me.onEndWS_SendEmailCareDelegate, Me.onWS_SendEmailCareCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking billing e-mail send. Its arguments and reply match WS_SendEmailCare; only the
        ''' remote operation differs.
        ''' </summary>
        Public Function WS_SendEmailBilling(ByVal ProcessId As String, ByVal SplitString As String) As String Implements WS_BMSSoap.WS_SendEmailBilling
            Return MyBase.Channel.WS_SendEmailBilling(ProcessId, SplitString)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailBilling(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailBilling
            Return MyBase.Channel.BeginWS_SendEmailBilling(ProcessId, SplitString, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailBilling(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailBilling
            Return MyBase.Channel.EndWS_SendEmailBilling(result)
        End Function
        
        ''' <summary>
        ''' Unpacks in the same two-position order as the Care adapter: ProcessId at 0 and
        ''' SplitString at 1.
        ''' </summary>
        Private Function OnBeginWS_SendEmailBilling(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim SplitString As String = CType(inValues(1),String)
            Return Me.BeginWS_SendEmailBilling(ProcessId, SplitString, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply as element 0, which the Billing event arguments read back from
        ''' Results.
        ''' </summary>
        Private Function OnEndWS_SendEmailBilling(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailBilling(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Results holds the one-element array from OnEndWS_SendEmailBilling, or Nothing if the end
        ''' call failed and Error is set.
        ''' </summary>
        Private Sub OnWS_SendEmailBillingCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailBillingCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailBillingCompleted(Me, New WS_SendEmailBillingCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without a caller token; it passes Nothing as userState.
        ''' </summary>
        Public Sub WS_SendEmailBillingAsync(ByVal ProcessId As String, ByVal SplitString As String)
            Me.WS_SendEmailBillingAsync(ProcessId, SplitString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Packs ProcessId and SplitString at positions 0 and 1 for OnBeginWS_SendEmailBilling.
        ''' </summary>
        Public Sub WS_SendEmailBillingAsync(ByVal ProcessId As String, ByVal SplitString As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailBillingDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailBillingDelegate = AddressOf Me.OnBeginWS_SendEmailBilling
            End If
            If (Me.onEndWS_SendEmailBillingDelegate Is Nothing) Then
                Me.onEndWS_SendEmailBillingDelegate = AddressOf Me.OnEndWS_SendEmailBilling
            End If
            If (Me.onWS_SendEmailBillingCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailBillingCompletedDelegate = AddressOf Me.OnWS_SendEmailBillingCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailBillingDelegate, New Object() {ProcessId, SplitString}, Me.onEndWS_SendEmailBillingDelegate, Me.onWS_SendEmailBillingCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This is the widest request in the client: twelve String values followed by the Integer
        ''' NAgreNo, all passed by position to the channel. GenerateOn and InvokeDate-style values
        ''' are plain Strings, so nothing here parses or checks their format.
        ''' </summary>
        Public Function WS_SendEmailGenerateBilling(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Descp2 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal InvoiceDate As String, ByVal Period As String, ByVal NAgreNo As Integer) As String Implements WS_BMSSoap.WS_SendEmailGenerateBilling
            Return MyBase.Channel.WS_SendEmailGenerateBilling(ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Descp2, Subject, MailFrom, MailTo1, MailTo2, InvoiceDate, Period, NAgreNo)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailGenerateBilling(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Descp2 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal InvoiceDate As String, ByVal Period As String, ByVal NAgreNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailGenerateBilling
            Return MyBase.Channel.BeginWS_SendEmailGenerateBilling(ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Descp2, Subject, MailFrom, MailTo1, MailTo2, InvoiceDate, Period, NAgreNo, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailGenerateBilling(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailGenerateBilling
            Return MyBase.Channel.EndWS_SendEmailGenerateBilling(result)
        End Function
        
        ''' <summary>
        ''' Reads thirteen positions, 0 to 12, matching the array built in
        ''' WS_SendEmailGenerateBillingAsync. For example, MailTo1 is at 8, MailTo2 at 9,
        ''' InvoiceDate at 10, Period at 11 and NAgreNo at 12.
        ''' </summary>
        Private Function OnBeginWS_SendEmailGenerateBilling(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim CoId As String = CType(inValues(1),String)
            Dim GenerateBy As String = CType(inValues(2),String)
            Dim GenerateOn As String = CType(inValues(3),String)
            Dim Descp1 As String = CType(inValues(4),String)
            Dim Descp2 As String = CType(inValues(5),String)
            Dim Subject As String = CType(inValues(6),String)
            Dim MailFrom As String = CType(inValues(7),String)
            Dim MailTo1 As String = CType(inValues(8),String)
            Dim MailTo2 As String = CType(inValues(9),String)
            Dim InvoiceDate As String = CType(inValues(10),String)
            Dim Period As String = CType(inValues(11),String)
            ' NAgreNo was boxed when the array was built, so CType converts it back to Integer. It
            ' is the only non-String value in this operation.
            Dim NAgreNo As Integer = CType(inValues(12),Integer)
            Return Me.BeginWS_SendEmailGenerateBilling(ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Descp2, Subject, MailFrom, MailTo1, MailTo2, InvoiceDate, Period, NAgreNo, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply as the single element of Results for the GenerateBilling event
        ''' arguments.
        ''' </summary>
        Private Function OnEndWS_SendEmailGenerateBilling(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailGenerateBilling(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_SendEmailGenerateBillingCompleted only when a handler is attached; the state
        ''' is the InvokeAsyncCompletedEventArgs from InvokeAsync.
        ''' </summary>
        Private Sub OnWS_SendEmailGenerateBillingCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailGenerateBillingCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailGenerateBillingCompleted(Me, New WS_SendEmailGenerateBillingCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without userState; it forwards all thirteen values followed by Nothing.
        ''' </summary>
        Public Sub WS_SendEmailGenerateBillingAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Descp2 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal InvoiceDate As String, ByVal Period As String, ByVal NAgreNo As Integer)
            Me.WS_SendEmailGenerateBillingAsync(ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Descp2, Subject, MailFrom, MailTo1, MailTo2, InvoiceDate, Period, NAgreNo, Nothing)
        End Sub
        
        Public Sub WS_SendEmailGenerateBillingAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Descp2 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal InvoiceDate As String, ByVal Period As String, ByVal NAgreNo As Integer, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailGenerateBillingDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailGenerateBillingDelegate = AddressOf Me.OnBeginWS_SendEmailGenerateBilling
            End If
            If (Me.onEndWS_SendEmailGenerateBillingDelegate Is Nothing) Then
                Me.onEndWS_SendEmailGenerateBillingDelegate = AddressOf Me.OnEndWS_SendEmailGenerateBilling
            End If
            If (Me.onWS_SendEmailGenerateBillingCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailGenerateBillingCompletedDelegate = AddressOf Me.OnWS_SendEmailGenerateBillingCompleted
            End If
            ' The array literal fixes positions 0 to 12. Adding or moving a parameter means
            ' changing this list and the reads in OnBeginWS_SendEmailGenerateBilling together.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailGenerateBillingDelegate, New Object() {ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Descp2, Subject, MailFrom, MailTo1, MailTo2, InvoiceDate, Period, NAgreNo}, Me.onEndWS_SendEmailGenerateBillingDelegate, Me.onWS_SendEmailGenerateBillingCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Takes ten String parameters, including bccEmail and UserId in addition to the two MailTo
        ''' recipients. The channel receives them in this order and returns a String reply.
        ''' </summary>
        Public Function WS_SendEmailBuktiPotong(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String) As String Implements WS_BMSSoap.WS_SendEmailBuktiPotong
            Return MyBase.Channel.WS_SendEmailBuktiPotong(ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailBuktiPotong(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailBuktiPotong
            Return MyBase.Channel.BeginWS_SendEmailBuktiPotong(ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailBuktiPotong(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailBuktiPotong
            Return MyBase.Channel.EndWS_SendEmailBuktiPotong(result)
        End Function
        
        ''' <summary>
        ''' Positions 0 to 9 mirror the array in WS_SendEmailBuktiPotongAsync, with bccEmail at 8
        ''' and UserId at 9.
        ''' </summary>
        Private Function OnBeginWS_SendEmailBuktiPotong(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim CoId As String = CType(inValues(1),String)
            Dim TenantName As String = CType(inValues(2),String)
            Dim Descp1 As String = CType(inValues(3),String)
            Dim Subject As String = CType(inValues(4),String)
            Dim MailFrom As String = CType(inValues(5),String)
            Dim MailTo1 As String = CType(inValues(6),String)
            Dim MailTo2 As String = CType(inValues(7),String)
            Dim bccEmail As String = CType(inValues(8),String)
            Dim UserId As String = CType(inValues(9),String)
            Return Me.BeginWS_SendEmailBuktiPotong(ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the String reply as element 0 for the event arguments; a failure here becomes the
        ''' event's Error.
        ''' </summary>
        Private Function OnEndWS_SendEmailBuktiPotong(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailBuktiPotong(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_SendEmailBuktiPotongCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnWS_SendEmailBuktiPotongCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailBuktiPotongCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailBuktiPotongCompleted(Me, New WS_SendEmailBuktiPotongCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Sub WS_SendEmailBuktiPotongAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String)
            Me.WS_SendEmailBuktiPotongAsync(ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, Nothing)
        End Sub
        
        ''' <summary>
        ''' For example, a call with userState set to 5 sends the ten Strings and later raises
        ''' WS_SendEmailBuktiPotongCompleted with UserState equal to 5.
        ''' </summary>
        Public Sub WS_SendEmailBuktiPotongAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailBuktiPotongDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailBuktiPotongDelegate = AddressOf Me.OnBeginWS_SendEmailBuktiPotong
            End If
            If (Me.onEndWS_SendEmailBuktiPotongDelegate Is Nothing) Then
                Me.onEndWS_SendEmailBuktiPotongDelegate = AddressOf Me.OnEndWS_SendEmailBuktiPotong
            End If
            If (Me.onWS_SendEmailBuktiPotongCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailBuktiPotongCompletedDelegate = AddressOf Me.OnWS_SendEmailBuktiPotongCompleted
            End If
            ' The ten-element array fixes positions 0 to 9 that OnBeginWS_SendEmailBuktiPotong
            ' reads.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailBuktiPotongDelegate, New Object() {ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId}, Me.onEndWS_SendEmailBuktiPotongDelegate, Me.onWS_SendEmailBuktiPotongCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Takes the same ten String parameters, in the same order, as WS_SendEmailBuktiPotong, but
        ''' calls a separate contract operation on the channel.
        ''' </summary>
        Public Function WS_SendEmailBuktiPotongSakti(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String) As String Implements WS_BMSSoap.WS_SendEmailBuktiPotongSakti
            Return MyBase.Channel.WS_SendEmailBuktiPotongSakti(ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId)
        End Function
        
        ''' <summary>
        ''' The caller must keep the returned IAsyncResult and pass it to
        ''' EndWS_SendEmailBuktiPotongSakti to obtain the String reply or the exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailBuktiPotongSakti(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailBuktiPotongSakti
            Return MyBase.Channel.BeginWS_SendEmailBuktiPotongSakti(ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the matching Begin call if it is still running, then returns its String reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailBuktiPotongSakti(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailBuktiPotongSakti
            Return MyBase.Channel.EndWS_SendEmailBuktiPotongSakti(result)
        End Function
        
    End Class
    
End Namespace
