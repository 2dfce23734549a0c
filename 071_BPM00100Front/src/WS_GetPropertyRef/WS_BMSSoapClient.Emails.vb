' Wraps a remote SOAP service's email operations in three calling styles: a blocking call, a
' Begin/End pair, and an event-based Async call. The blocking and Begin/End methods pass straight
' through to the channel that ClientBase holds. Each Async method fills three delegate fields
' (begin, end, completed) on first use. It then hands them, with a positional argument array, to
' ClientBase.InvokeAsync, which runs begin, then end, then the completed handler. The completed
' handler copies the base event args into an operation-specific args object and raises that
' operation's Completed event, so callers must attach a handler before calling the Async method or
' the reply is dropped.
Namespace WS_GetPropertyRef

    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)

#Region "Send Email"

        ''' <summary>
        ''' Passes Nothing for userState. Use the other overload when several sends may be in flight
        ''' at once and one handler must tell their completions apart.
        ''' </summary>
        Public Sub WS_SendMultipleMessageAsync(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String)
            Me.WS_SendMultipleMessageAsync(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, Nothing)
        End Sub

        ''' <summary>
        ''' Badge is an Integer and is boxed into the Object array alongside the strings. The begin
        ''' delegate receives that array as its inValues, so the position of each value is the
        ''' contract between this method and the code that unpacks it.
        ''' </summary>
        Public Sub WS_SendMultipleMessageAsync(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal userState As Object)
            ' Each of these checks fires only while its field is Nothing, so each delegate is
            ' built once per client instance and reused by every later call of this operation.
            If (Me.onBeginWS_SendMultipleMessageDelegate Is Nothing) Then
                Me.onBeginWS_SendMultipleMessageDelegate = AddressOf OnBeginWS_SendMultipleMessage
            End If
            If (Me.onEndWS_SendMultipleMessageDelegate Is Nothing) Then
                Me.onEndWS_SendMultipleMessageDelegate = AddressOf OnEndWS_SendMultipleMessage
            End If
            If (Me.onWS_SendMultipleMessageCompletedDelegate Is Nothing) Then
                Me.onWS_SendMultipleMessageCompletedDelegate = AddressOf OnWS_SendMultipleMessageCompleted
            End If
            ' InvokeAsync returns at once without waiting for the service. The reply, a fault or a
            ' cancellation arrives later through the completed delegate, together with the
            ' userState passed here.
            Me.InvokeAsync(Me.onBeginWS_SendMultipleMessageDelegate, New Object() {CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId}, Me.onEndWS_SendMultipleMessageDelegate, Me.onWS_SendMultipleMessageCompletedDelegate, userState)
        End Sub

#End Region

#Region "Send Email"

#Region "Send Email To User"
        ''' <summary>
        ''' Blocks the calling thread until the service answers. A fault raised by the channel
        ''' surfaces here as an exception, whereas the Async form reports it in the event args'
        ''' Error instead.
        ''' </summary>
        Public Function WS_SendEmail(ByVal ProcessId As String, ByVal VeriCode As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendEmail
            Return MyBase.Channel.WS_SendEmail(ProcessId, VeriCode)
        End Function

        ''' <summary>
        ''' Starts the call without blocking and returns an IAsyncResult that the caller must later
        ''' give to EndWS_SendEmail. The attribute only hides the member from IntelliSense in the
        ''' default view and does not restrict who can call it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginWS_SendEmail(ByVal ProcessId As String, ByVal VeriCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendEmail
            Return MyBase.Channel.BeginWS_SendEmail(ProcessId, VeriCode, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndWS_SendEmail(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendEmail
            ' Expects the IAsyncResult that BeginWS_SendEmail returned on this same client. It
            ' returns the service's string reply, or throws the fault if the call failed.
            Return MyBase.Channel.EndWS_SendEmail(result)
        End Function

        ''' <summary>
        ''' Has the shape InvokeAsync needs for its begin step. It unpacks inValues by position,
        ''' ProcessId at index 0 and VeriCode at index 1, which must match the array built in
        ''' WS_SendEmailAsync. Since both values are strings, swapping them would compile and run
        ''' but send the wrong values.
        ''' </summary>
        Private Function OnBeginWS_SendEmail(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0), String)
            Dim VeriCode As String = CType(inValues(1), String)
            Return Me.BeginWS_SendEmail(ProcessId, VeriCode, callback, asyncState)
        End Function

        ''' <summary>
        ''' InvokeAsync calls this once the operation finishes. It wraps the single string reply in
        ''' a one-element array, which reaches the completed handler as e.Results. An exception from
        ''' EndWS_SendEmail here is captured by InvokeAsync and reported as e.Error rather than
        ''' thrown to the caller.
        ''' </summary>
        Private Function OnEndWS_SendEmail(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmail(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' InvokeAsync passes in its InvokeAsyncCompletedEventArgs as a plain Object, which is why
        ''' the cast below is needed.
        ''' </summary>
        Private Sub OnWS_SendEmailCompleted(ByVal state As Object)
            ' WS_SendEmailCompletedEvent is the VB backing field of the WS_SendEmailCompleted
            ' event. When no handler is attached, the result is discarded without building the
            ' typed args.
            If (Not (Me.WS_SendEmailCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Error, Cancelled and UserState are carried over unchanged. A handler should
                ' check Error and Cancelled before reading the reply, because Results holds no
                ' reply when the call failed.
                RaiseEvent WS_SendEmailCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends with no userState. That is fine for one call at a time, but completions of
        ''' overlapping calls cannot be told apart by state.
        ''' </summary>
        Public Sub WS_SendEmailAsync(ByVal ProcessId As String, ByVal VeriCode As String)
            Me.WS_SendEmailAsync(ProcessId, VeriCode, Nothing)
        End Sub

        ''' <summary>
        ''' The delegate fields are per operation, so this operation's delegates are never mixed
        ''' with those of another operation on the same client.
        ''' </summary>
        Public Sub WS_SendEmailAsync(ByVal ProcessId As String, ByVal VeriCode As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailDelegate = AddressOf OnBeginWS_SendEmail
            End If
            If (Me.onEndWS_SendEmailDelegate Is Nothing) Then
                Me.onEndWS_SendEmailDelegate = AddressOf OnEndWS_SendEmail
            End If
            If (Me.onWS_SendEmailCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailCompletedDelegate = AddressOf OnWS_SendEmailCompleted
            End If
            ' The array order ProcessId, VeriCode is the order OnBeginWS_SendEmail reads back by
            ' index. Adding or reordering a parameter means changing both places together.
            Me.InvokeAsync(Me.onBeginWS_SendEmailDelegate, New Object() {ProcessId, VeriCode}, Me.onEndWS_SendEmailDelegate, Me.onWS_SendEmailCompletedDelegate, userState)
        End Sub

#End Region

#Region "Send Email To Employee"
        ''' <summary>
        ''' Same pass-through as WS_SendEmail, with the extra ProcId string. The call blocks, and
        ''' faults come back as exceptions.
        ''' </summary>
        Public Function WS_SendEmailEmployee(ByVal ProcessId As String, ByVal VeriCode As String, ByVal ProcId As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendEmailEmployee
            Return MyBase.Channel.WS_SendEmailEmployee(ProcessId, VeriCode, ProcId)
        End Function

        ''' <summary>
        ''' Begin half of the employee send. The returned IAsyncResult must go to
        ''' EndWS_SendEmailEmployee on the same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginWS_SendEmailEmployee(ByVal ProcessId As String, ByVal VeriCode As String, ByVal ProcId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendEmailEmployee
            Return MyBase.Channel.BeginWS_SendEmailEmployee(ProcessId, VeriCode, ProcId, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be given the IAsyncResult from BeginWS_SendEmailEmployee. Its string reply becomes
        ''' the single element of e.Results in the Async path.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndWS_SendEmailEmployee(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendEmailEmployee
            Return MyBase.Channel.EndWS_SendEmailEmployee(result)
        End Function

        ''' <summary>
        ''' Reads three positions from inValues: ProcessId at 0, VeriCode at 1 and ProcId at 2.
        ''' These mirror the array in WS_SendEmailEmployeeAsync. A shorter array would throw
        ''' IndexOutOfRangeException, which InvokeAsync would then report through the completion
        ''' path.
        ''' </summary>
        Private Function OnBeginWS_SendEmailEmployee(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0), String)
            Dim VeriCode As String = CType(inValues(1), String)
            Dim ProcId As String = CType(inValues(2), String)
            Return Me.BeginWS_SendEmailEmployee(ProcessId, VeriCode, ProcId, callback, asyncState)
        End Function

        ''' <summary>
        ''' Packs the reply into a one-element array for InvokeAsync, which carries it to
        ''' OnWS_SendEmailEmployeeCompleted as e.Results.
        ''' </summary>
        Private Function OnEndWS_SendEmailEmployee(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailEmployee(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' The completion step for the employee send. It raises WS_SendEmailEmployeeCompleted only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnWS_SendEmailEmployeeCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailEmployeeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Rebuilds the base args as WS_SendEmailEmployeeCompletedEventArgs, keeping the
                ' caller's userState so overlapping sends can be matched to their replies.
                RaiseEvent WS_SendEmailEmployeeCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailEmployeeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Overload without userState. It forwards Nothing, so a handler sees Nothing in UserState.
        ''' </summary>
        Public Sub WS_SendEmailEmployeeAsync(ByVal ProcessId As String, ByVal VeriCode As String, ByVal ProcId As String)
            Me.WS_SendEmailEmployeeAsync(ProcessId, VeriCode, ProcId, Nothing)
        End Sub

        ''' <summary>
        ''' Builds the three delegates on first use and then reuses them for every later call of
        ''' this operation on the client.
        ''' </summary>
        Public Sub WS_SendEmailEmployeeAsync(ByVal ProcessId As String, ByVal VeriCode As String, ByVal ProcId As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailEmployeeDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailEmployeeDelegate = AddressOf OnBeginWS_SendEmailEmployee
            End If
            If (Me.onEndWS_SendEmailEmployeeDelegate Is Nothing) Then
                Me.onEndWS_SendEmailEmployeeDelegate = AddressOf OnEndWS_SendEmailEmployee
            End If
            If (Me.onWS_SendEmailEmployeeCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailEmployeeCompletedDelegate = AddressOf OnWS_SendEmailEmployeeCompleted
            End If
            ' Packs ProcessId, VeriCode and ProcId in that order, matching the indices read in
            ' OnBeginWS_SendEmailEmployee.
            Me.InvokeAsync(Me.onBeginWS_SendEmailEmployeeDelegate, New Object() {ProcessId, VeriCode, ProcId}, Me.onEndWS_SendEmailEmployeeDelegate, Me.onWS_SendEmailEmployeeCompletedDelegate, userState)
        End Sub

#End Region

#Region "KWITANSI"
        ''' <summary>
        ''' Blocking receipt send that forwards ProcessId and SplitString unchanged to the channel.
        ''' Any splitting of SplitString is left to the service.
        ''' </summary>
        Public Function WS_SendEmailKwitansi(ByVal ProcessId As String, ByVal SplitString As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendEmailKwitansi
            Return MyBase.Channel.WS_SendEmailKwitansi(ProcessId, SplitString)
        End Function

        ''' <summary>
        ''' Begin half of the receipt send. Pair it with EndWS_SendEmailKwitansi on the same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginWS_SendEmailKwitansi(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendEmailKwitansi
            Return MyBase.Channel.BeginWS_SendEmailKwitansi(ProcessId, SplitString, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes a call started by BeginWS_SendEmailKwitansi and returns the service's string,
        ''' or throws the fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndWS_SendEmailKwitansi(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendEmailKwitansi
            Return MyBase.Channel.EndWS_SendEmailKwitansi(result)
        End Function

        ''' <summary>
        ''' Index 0 is ProcessId and index 1 is SplitString, matching the array in
        ''' WS_SendEmailKwitansiAsync.
        ''' </summary>
        Private Function OnBeginWS_SendEmailKwitansi(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0), String)
            Dim SplitString As String = CType(inValues(1), String)
            Return Me.BeginWS_SendEmailKwitansi(ProcessId, SplitString, callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the reply for InvokeAsync. A fault thrown by EndWS_SendEmailKwitansi becomes
        ''' e.Error in the completed handler.
        ''' </summary>
        Private Function OnEndWS_SendEmailKwitansi(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailKwitansi(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises WS_SendEmailKwitansiCompleted only when a handler is attached, passing along the
        ''' reply, error, cancel flag and userState.
        ''' </summary>
        Private Sub OnWS_SendEmailKwitansiCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailKwitansiCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailKwitansiCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailKwitansiCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards Nothing as userState to the overload below.
        ''' </summary>
        Public Sub WS_SendEmailKwitansiAsync(ByVal ProcessId As String, ByVal SplitString As String)
            Me.WS_SendEmailKwitansiAsync(ProcessId, SplitString, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily creates this operation's delegate trio, then queues the call through InvokeAsync,
        ''' which returns before the service replies.
        ''' </summary>
        Public Sub WS_SendEmailKwitansiAsync(ByVal ProcessId As String, ByVal SplitString As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailKwitansiDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailKwitansiDelegate = AddressOf OnBeginWS_SendEmailKwitansi
            End If
            If (Me.onEndWS_SendEmailKwitansiDelegate Is Nothing) Then
                Me.onEndWS_SendEmailKwitansiDelegate = AddressOf OnEndWS_SendEmailKwitansi
            End If
            If (Me.onWS_SendEmailKwitansiCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailKwitansiCompletedDelegate = AddressOf OnWS_SendEmailKwitansiCompleted
            End If
            ' The argument order here is the order OnBeginWS_SendEmailKwitansi reads back by
            ' index.
            Me.InvokeAsync(Me.onBeginWS_SendEmailKwitansiDelegate, New Object() {ProcessId, SplitString}, Me.onEndWS_SendEmailKwitansiDelegate, Me.onWS_SendEmailKwitansiCompletedDelegate, userState)
        End Sub
#End Region

        ''' <summary>
        ''' Blocking send with eleven parameters: nine strings, one Double amount and two recipient
        ''' strings. All of them are forwarded to the channel in declaration order.
        ''' </summary>
        Public Function WS_SendEmailCBReceipt(ByVal ProcessId As String, ByVal CoId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal PropertyName As String, ByVal TenantName As String, ByVal DblAmount As Double, ByVal EmailTo1 As String, ByVal EmailTo2 As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendEmailCBReceipt
            Return MyBase.Channel.WS_SendEmailCBReceipt(ProcessId, CoId, DeptCd, TrTyp, StrTyp, RefNo, PropertyName, TenantName, DblAmount, EmailTo1, EmailTo2)
        End Function

        ''' <summary>
        ''' Begin half of the eleven-argument send. It must be paired with EndWS_SendEmailCBReceipt
        ''' on this client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginWS_SendEmailCBReceipt(ByVal ProcessId As String, ByVal CoId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal PropertyName As String, ByVal TenantName As String, ByVal DblAmount As Double, ByVal EmailTo1 As String, ByVal EmailTo2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendEmailCBReceipt
            Return MyBase.Channel.BeginWS_SendEmailCBReceipt(ProcessId, CoId, DeptCd, TrTyp, StrTyp, RefNo, PropertyName, TenantName, DblAmount, EmailTo1, EmailTo2, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string reply of a call started by BeginWS_SendEmailCBReceipt, or throws its
        ''' fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndWS_SendEmailCBReceipt(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendEmailCBReceipt
            Return MyBase.Channel.EndWS_SendEmailCBReceipt(result)
        End Function

        ''' <summary>
        ''' Unpacks eleven positions. For example, an array built by WS_SendEmailCBReceiptAsync with
        ''' DblAmount 1500.5 holds a boxed Double at index 8, and CType unboxes it back to 1500.5,
        ''' while EmailTo1 and EmailTo2 sit at 9 and 10. If the array order in the Async method
        ''' drifted, strings would land in the wrong fields, or a non-numeric string at index 8
        ''' would fail conversion.
        ''' </summary>
        Private Function OnBeginWS_SendEmailCBReceipt(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0), String)
            Dim CoId As String = CType(inValues(1), String)
            Dim DeptCd As String = CType(inValues(2), String)
            Dim TrTyp As String = CType(inValues(3), String)
            Dim StrTyp As String = CType(inValues(4), String)
            Dim RefNo As String = CType(inValues(5), String)
            Dim PropertyName As String = CType(inValues(6), String)
            Dim TenantName As String = CType(inValues(7), String)
            ' The only non-string argument of this operation. Its position, index 8, has to stay
            ' aligned with the array built in WS_SendEmailCBReceiptAsync.
            Dim DblAmount As Double = CType(inValues(8), Double)
            Dim EmailTo1 As String = CType(inValues(9), String)
            Dim EmailTo2 As String = CType(inValues(10), String)
            Return Me.BeginWS_SendEmailCBReceipt(ProcessId, CoId, DeptCd, TrTyp, StrTyp, RefNo, PropertyName, TenantName, DblAmount, EmailTo1, EmailTo2, callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the string reply in a one-element array, which reaches the completed handler as
        ''' e.Results.
        ''' </summary>
        Private Function OnEndWS_SendEmailCBReceipt(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailCBReceipt(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' The completion step for the eleven-argument send. It reuses the same base args type as
        ''' the other operations.
        ''' </summary>
        Private Sub OnWS_SendEmailCBReceiptCompleted(ByVal state As Object)
            ' Skips work when nothing is subscribed to WS_SendEmailCBReceiptCompleted.
            If (Not (Me.WS_SendEmailCBReceiptCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Copies the base args into WS_SendEmailCBReceiptCompletedEventArgs without
                ' inspecting Error, so failures reach the handler as data, not as exceptions.
                RaiseEvent WS_SendEmailCBReceiptCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailCBReceiptCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Passes Nothing as userState. Every other argument is forwarded in the same order.
        ''' </summary>
        Public Sub WS_SendEmailCBReceiptAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal PropertyName As String, ByVal TenantName As String, ByVal DblAmount As Double, ByVal EmailTo1 As String, ByVal EmailTo2 As String)
            Me.WS_SendEmailCBReceiptAsync(ProcessId, CoId, DeptCd, TrTyp, StrTyp, RefNo, PropertyName, TenantName, DblAmount, EmailTo1, EmailTo2, Nothing)
        End Sub

        ''' <summary>
        ''' Builds the three delegate fields for this operation once, then boxes all eleven
        ''' arguments, DblAmount included, into the array for InvokeAsync.
        ''' </summary>
        Public Sub WS_SendEmailCBReceiptAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal PropertyName As String, ByVal TenantName As String, ByVal DblAmount As Double, ByVal EmailTo1 As String, ByVal EmailTo2 As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailCBReceiptDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailCBReceiptDelegate = AddressOf OnBeginWS_SendEmailCBReceipt
            End If
            If (Me.onEndWS_SendEmailCBReceiptDelegate Is Nothing) Then
                Me.onEndWS_SendEmailCBReceiptDelegate = AddressOf OnEndWS_SendEmailCBReceipt
            End If
            If (Me.onWS_SendEmailCBReceiptCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailCBReceiptCompletedDelegate = AddressOf OnWS_SendEmailCBReceiptCompleted
            End If
            ' This array's order is the single source of the indices 0 to 10 used in
            ' OnBeginWS_SendEmailCBReceipt.
            Me.InvokeAsync(Me.onBeginWS_SendEmailCBReceiptDelegate, New Object() {ProcessId, CoId, DeptCd, TrTyp, StrTyp, RefNo, PropertyName, TenantName, DblAmount, EmailTo1, EmailTo2}, Me.onEndWS_SendEmailCBReceiptDelegate, Me.onWS_SendEmailCBReceiptCompletedDelegate, userState)
        End Sub

#Region "INVITE"
        ''' <summary>
        ''' Blocking invite send that forwards ProcessId and SplitString to the channel and returns
        ''' its string reply.
        ''' </summary>
        Public Function WS_SendEmailInvite(ByVal ProcessId As String, ByVal SplitString As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendEmailInvite
            Return MyBase.Channel.WS_SendEmailInvite(ProcessId, SplitString)
        End Function

        ''' <summary>
        ''' Begin half of the invite send. The IAsyncResult goes to EndWS_SendEmailInvite.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginWS_SendEmailInvite(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendEmailInvite
            Return MyBase.Channel.BeginWS_SendEmailInvite(ProcessId, SplitString, callback, asyncState)
        End Function

        ''' <summary>
        ''' Finishes a call started by BeginWS_SendEmailInvite on this client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndWS_SendEmailInvite(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendEmailInvite
            Return MyBase.Channel.EndWS_SendEmailInvite(result)
        End Function

        ''' <summary>
        ''' ProcessId is at index 0 and SplitString at index 1, as built in WS_SendEmailInviteAsync.
        ''' </summary>
        Private Function OnBeginWS_SendEmailInvite(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0), String)
            Dim SplitString As String = CType(inValues(1), String)
            Return Me.BeginWS_SendEmailInvite(ProcessId, SplitString, callback, asyncState)
        End Function

        ''' <summary>
        ''' Single-element wrapping of the reply for InvokeAsync's completion step.
        ''' </summary>
        Private Function OnEndWS_SendEmailInvite(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailInvite(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises WS_SendEmailInviteCompleted with the reply and the caller's userState, but only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnWS_SendEmailInviteCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailInviteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailInviteCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailInviteCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Convenience overload with a Nothing userState.
        ''' </summary>
        Public Sub WS_SendEmailInviteAsync(ByVal ProcessId As String, ByVal SplitString As String)
            Me.WS_SendEmailInviteAsync(ProcessId, SplitString, Nothing)
        End Sub

        ''' <summary>
        ''' Fills the invite delegate fields on first use. Later invite calls on this client reuse
        ''' them.
        ''' </summary>
        Public Sub WS_SendEmailInviteAsync(ByVal ProcessId As String, ByVal SplitString As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailInviteDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailInviteDelegate = AddressOf OnBeginWS_SendEmailInvite
            End If
            If (Me.onEndWS_SendEmailInviteDelegate Is Nothing) Then
                Me.onEndWS_SendEmailInviteDelegate = AddressOf OnEndWS_SendEmailInvite
            End If
            If (Me.onWS_SendEmailInviteCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailInviteCompletedDelegate = AddressOf OnWS_SendEmailInviteCompleted
            End If
            ' Argument order ProcessId, SplitString must match OnBeginWS_SendEmailInvite.
            Me.InvokeAsync(Me.onBeginWS_SendEmailInviteDelegate, New Object() {ProcessId, SplitString}, Me.onEndWS_SendEmailInviteDelegate, Me.onWS_SendEmailInviteCompletedDelegate, userState)
        End Sub
#End Region

#Region "INVITE ASSIGN"
        ''' <summary>
        ''' The parameter order differs from the other operations here: CoId comes first and
        ''' ProcessId second, and the channel receives them in that order.
        ''' </summary>
        Public Function WS_SendEmailInviteAssignmentEmployee(ByVal CoId As String, ByVal ProcessId As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendEmailInviteAssignmentEmployee
            Return MyBase.Channel.WS_SendEmailInviteAssignmentEmployee(CoId, ProcessId)
        End Function

        ''' <summary>
        ''' Begin half of the assignment invite. Its arguments are CoId then ProcessId, the reverse
        ''' of the usual ProcessId-first order.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginWS_SendEmailInviteAssignmentEmployee(ByVal CoId As String, ByVal ProcessId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendEmailInviteAssignmentEmployee
            Return MyBase.Channel.BeginWS_SendEmailInviteAssignmentEmployee(CoId, ProcessId, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes a call started by BeginWS_SendEmailInviteAssignmentEmployee and returns its
        ''' string reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndWS_SendEmailInviteAssignmentEmployee(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendEmailInviteAssignmentEmployee
            Return MyBase.Channel.EndWS_SendEmailInviteAssignmentEmployee(result)
        End Function

        ''' <summary>
        ''' Index 0 is CoId and index 1 is ProcessId. Both are strings, so copying the
        ''' ProcessId-first pattern of the neighbouring operations would silently swap them without
        ''' any cast failing.
        ''' </summary>
        Private Function OnBeginWS_SendEmailInviteAssignmentEmployee(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0), String)
            Dim ProcessId As String = CType(inValues(1), String)
            Return Me.BeginWS_SendEmailInviteAssignmentEmployee(CoId, ProcessId, callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the reply so InvokeAsync can deliver it as e.Results.
        ''' </summary>
        Private Function OnEndWS_SendEmailInviteAssignmentEmployee(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailInviteAssignmentEmployee(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises WS_SendEmailInviteAssignmentEmployeeCompleted only when subscribed, carrying
        ''' error, cancel flag and userState across.
        ''' </summary>
        Private Sub OnWS_SendEmailInviteAssignmentEmployeeCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailInviteAssignmentEmployeeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailInviteAssignmentEmployeeCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailInviteAssignmentEmployeeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends with Nothing as userState.
        ''' </summary>
        Public Sub WS_SendEmailInviteAssignmentEmployeeAsync(ByVal CoId As String, ByVal ProcessId As String)
            Me.WS_SendEmailInviteAssignmentEmployeeAsync(CoId, ProcessId, Nothing)
        End Sub

        ''' <summary>
        ''' Creates this operation's delegates once per client, then queues the call.
        ''' </summary>
        Public Sub WS_SendEmailInviteAssignmentEmployeeAsync(ByVal CoId As String, ByVal ProcessId As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailInviteAssignmentEmployeeDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailInviteAssignmentEmployeeDelegate = AddressOf OnBeginWS_SendEmailInviteAssignmentEmployee
            End If
            If (Me.onEndWS_SendEmailInviteAssignmentEmployeeDelegate Is Nothing) Then
                Me.onEndWS_SendEmailInviteAssignmentEmployeeDelegate = AddressOf OnEndWS_SendEmailInviteAssignmentEmployee
            End If
            If (Me.onWS_SendEmailInviteAssignmentEmployeeCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailInviteAssignmentEmployeeCompletedDelegate = AddressOf OnWS_SendEmailInviteAssignmentEmployeeCompleted
            End If
            ' CoId is first in this array because OnBeginWS_SendEmailInviteAssignmentEmployee
            ' reads it from index 0.
            Me.InvokeAsync(Me.onBeginWS_SendEmailInviteAssignmentEmployeeDelegate, New Object() {CoId, ProcessId}, Me.onEndWS_SendEmailInviteAssignmentEmployeeDelegate, Me.onWS_SendEmailInviteAssignmentEmployeeCompletedDelegate, userState)
        End Sub
#End Region

#Region "Send Email"
        ''' <summary>
        ''' Blocking assignment send that forwards ProcessId and SplitString to the channel.
        ''' </summary>
        Public Function WS_SendEmailAssignment(ByVal ProcessId As String, ByVal SplitString As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_SendEmailAssignment
            Return MyBase.Channel.WS_SendEmailAssignment(ProcessId, SplitString)
        End Function

        ''' <summary>
        ''' Begin half of the assignment send. Pair it with EndWS_SendEmailAssignment.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginWS_SendEmailAssignment(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_SendEmailAssignment
            Return MyBase.Channel.BeginWS_SendEmailAssignment(ProcessId, SplitString, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the reply of a call started by BeginWS_SendEmailAssignment, or throws the fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndWS_SendEmailAssignment(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_SendEmailAssignment
            Return MyBase.Channel.EndWS_SendEmailAssignment(result)
        End Function

        ''' <summary>
        ''' ProcessId is at index 0 and SplitString at index 1.
        ''' </summary>
        Private Function OnBeginWS_SendEmailAssignment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0), String)
            Dim SplitString As String = CType(inValues(1), String)
            Return Me.BeginWS_SendEmailAssignment(ProcessId, SplitString, callback, asyncState)
        End Function

        ''' <summary>
        ''' Puts the string reply into a one-element array for the completion step.
        ''' </summary>
        Private Function OnEndWS_SendEmailAssignment(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailAssignment(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises WS_SendEmailAssignmentCompleted with the typed args only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnWS_SendEmailAssignmentCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailAssignmentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of Global.BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailAssignmentCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailAssignmentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the three-argument overload with Nothing as userState, so handlers cannot
        ''' tell overlapping assignment sends apart by state.
        ''' </summary>
        Public Sub WS_SendEmailAssignmentAsync(ByVal ProcessId As String, ByVal SplitString As String)
            Me.WS_SendEmailAssignmentAsync(ProcessId, SplitString, Nothing)
        End Sub

#End Region

#End Region

    End Class

End Namespace
