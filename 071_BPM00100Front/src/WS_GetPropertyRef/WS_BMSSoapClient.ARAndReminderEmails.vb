' Client-side proxy members that send email requests through the WS_BMSSoap service contract, each
' returning the service's String reply. An operation can be called synchronously, forwarding
' straight to MyBase.Channel; as a Begin/End pair, forwarding to the channel's asynchronous pair;
' or through event-based ...Async overloads. In the event-based path, the Async overload packs its
' arguments into an Object array and passes it to ClientBase.InvokeAsync with three delegates:
' OnBegin unpacks the array by position and calls Begin, OnEnd calls End and wraps the reply in a
' one-element array, and the Completed helper turns the framework's completion arguments into the
' operation's own event arguments and raises its event. Each packed array and its OnBegin
' unpacking must keep the same positional order, and the delegate fields are filled on first use
' and reused afterward.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' ClientBase.InvokeAsync calls this with the exact array built in
        ''' WS_SendEmailBuktiPotongSaktiAsync, so index 0 is ProcessId and index 9 is UserId.
        ''' Reordering either side silently swaps fields such as MailTo1 and MailTo2 on the wire.
        ''' Under Option Strict On, CType on a non-String element throws InvalidCastException, while
        ''' a Nothing element simply becomes a Nothing String. The callback and asyncState come from
        ''' InvokeAsync and are passed through untouched, because that callback is what later runs
        ''' the End and completion steps.
        ''' </summary>
        Private Function OnBeginWS_SendEmailBuktiPotongSakti(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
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
            Return Me.BeginWS_SendEmailBuktiPotongSakti(ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Runs after the Begin call finishes. End returns the service's String, or throws if the
        ''' call failed, and ClientBase reports such an exception through Error in the completion
        ''' arguments instead of letting it escape. The reply travels as element 0 of the returned
        ''' array, which reaches the completion helper as e.Results.
        ''' </summary>
        Private Function OnEndWS_SendEmailBuktiPotongSakti(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailBuktiPotongSakti(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' ClientBase calls this with its InvokeAsyncCompletedEventArgs as state, posted through
        ''' the synchronization context captured when the Async overload was called, so in a UI
        ''' application the handlers run on the thread that started the call.
        ''' WS_SendEmailBuktiPotongSaktiCompletedEvent is the hidden backing field Visual Basic
        ''' creates for the event, and testing it for Nothing skips the cast and allocation when no
        ''' handler is attached.
        ''' </summary>
        Private Sub OnWS_SendEmailBuktiPotongSaktiCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailBuktiPotongSaktiCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged, so a handler
                ' should look at Error before trusting the reply.
                RaiseEvent WS_SendEmailBuktiPotongSaktiCompleted(Me, New WS_SendEmailBuktiPotongSaktiCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passing Nothing as userState means handlers see UserState as Nothing. Use the longer
        ''' overload when several calls run at once on one client and their completions must be told
        ''' apart.
        ''' </summary>
        Public Overloads Sub WS_SendEmailBuktiPotongSaktiAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String)
            Me.WS_SendEmailBuktiPotongSaktiAsync(ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three If blocks bind each helper method to its delegate field only once per client
        ''' instance, and later calls reuse the same delegates. A repeated assignment would do no
        ''' harm, since it points at the same method.
        ''' </summary>
        Public Overloads Sub WS_SendEmailBuktiPotongSaktiAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailBuktiPotongSaktiDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailBuktiPotongSaktiDelegate = AddressOf Me.OnBeginWS_SendEmailBuktiPotongSakti
            End If
            If (Me.onEndWS_SendEmailBuktiPotongSaktiDelegate Is Nothing) Then
                Me.onEndWS_SendEmailBuktiPotongSaktiDelegate = AddressOf Me.OnEndWS_SendEmailBuktiPotongSakti
            End If
            If (Me.onWS_SendEmailBuktiPotongSaktiCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailBuktiPotongSaktiCompletedDelegate = AddressOf Me.OnWS_SendEmailBuktiPotongSaktiCompleted
            End If
            ' InvokeAsync returns at once and the reply arrives only through
            ' WS_SendEmailBuktiPotongSaktiCompleted. This array order is the contract with
            ' OnBeginWS_SendEmailBuktiPotongSakti, and userState is carried through to the event
            ' arguments.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailBuktiPotongSaktiDelegate, New Object() {ProcessId, CoId, TenantName, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId}, Me.onEndWS_SendEmailBuktiPotongSaktiDelegate, Me.onWS_SendEmailBuktiPotongSaktiCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies, then returns its String unchanged.
        ''' A service fault or communication failure is thrown from here straight to the caller.
        ''' </summary>
        Public Function WS_SendEmailSubmitBNI(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Amount As String, ByVal VaNo As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String) As String Implements WS_BMSSoap.WS_SendEmailSubmitBNI
            Return MyBase.Channel.WS_SendEmailSubmitBNI(ProcessId, CoId, TenantName, Amount, VaNo, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId)
        End Function
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides this from the default IntelliSense lists. The
        ''' IAsyncResult it returns must be handed to EndWS_SendEmailSubmitBNI to obtain the reply
        ''' and to observe any failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailSubmitBNI(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Amount As String, ByVal VaNo As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailSubmitBNI
            Return MyBase.Channel.BeginWS_SendEmailSubmitBNI(ProcessId, CoId, TenantName, Amount, VaNo, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the operation has not yet finished. A failure of the call surfaces here as an
        ''' exception, not in the matching Begin call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailSubmitBNI(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailSubmitBNI
            Return MyBase.Channel.EndWS_SendEmailSubmitBNI(result)
        End Function
        
        ''' <summary>
        ''' Twelve slots. Compared with the BuktiPotongSakti array, Amount at 3 and VaNo at 4 push
        ''' Descp1 to 5 and UserId to 11, so these indices cannot be copied between operations.
        ''' </summary>
        Private Function OnBeginWS_SendEmailSubmitBNI(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim CoId As String = CType(inValues(1),String)
            Dim TenantName As String = CType(inValues(2),String)
            Dim Amount As String = CType(inValues(3),String)
            Dim VaNo As String = CType(inValues(4),String)
            Dim Descp1 As String = CType(inValues(5),String)
            Dim Subject As String = CType(inValues(6),String)
            Dim MailFrom As String = CType(inValues(7),String)
            Dim MailTo1 As String = CType(inValues(8),String)
            Dim MailTo2 As String = CType(inValues(9),String)
            Dim bccEmail As String = CType(inValues(10),String)
            Dim UserId As String = CType(inValues(11),String)
            Return Me.BeginWS_SendEmailSubmitBNI(ProcessId, CoId, TenantName, Amount, VaNo, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, callback, asyncState)
        End Function
        
        Private Function OnEndWS_SendEmailSubmitBNI(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailSubmitBNI(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises only WS_SendEmailSubmitBNICompleted, so handlers attached to other operations'
        ''' events on the same client are not told about this call.
        ''' </summary>
        Private Sub OnWS_SendEmailSubmitBNICompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailSubmitBNICompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailSubmitBNICompleted(Me, New WS_SendEmailSubmitBNICompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload with no userState; it forwards to the full overload with Nothing.
        ''' </summary>
        Public Overloads Sub WS_SendEmailSubmitBNIAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Amount As String, ByVal VaNo As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String)
            Me.WS_SendEmailSubmitBNIAsync(ProcessId, CoId, TenantName, Amount, VaNo, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each operation keeps its own three delegate fields and helper methods, so a new
        ''' operation needs its own full set rather than sharing these.
        ''' </summary>
        Public Overloads Sub WS_SendEmailSubmitBNIAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Amount As String, ByVal VaNo As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailSubmitBNIDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailSubmitBNIDelegate = AddressOf Me.OnBeginWS_SendEmailSubmitBNI
            End If
            If (Me.onEndWS_SendEmailSubmitBNIDelegate Is Nothing) Then
                Me.onEndWS_SendEmailSubmitBNIDelegate = AddressOf Me.OnEndWS_SendEmailSubmitBNI
            End If
            If (Me.onWS_SendEmailSubmitBNICompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailSubmitBNICompletedDelegate = AddressOf Me.OnWS_SendEmailSubmitBNICompleted
            End If
            ' Twelve values in the order OnBeginWS_SendEmailSubmitBNI reads them; inserting a
            ' parameter means shifting every later index there.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailSubmitBNIDelegate, New Object() {ProcessId, CoId, TenantName, Amount, VaNo, Descp1, Subject, MailFrom, MailTo1, MailTo2, bccEmail, UserId}, Me.onEndWS_SendEmailSubmitBNIDelegate, Me.onWS_SendEmailSubmitBNICompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Sends thirteen Strings in this order. GenerateOn is a String here, so its text form is
        ''' whatever the caller supplies, and nothing is parsed or checked on this side.
        ''' </summary>
        Public Function WS_SendEmailGenerateBillingAR(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal FileName As String) As String Implements WS_BMSSoap.WS_SendEmailGenerateBillingAR
            Return MyBase.Channel.WS_SendEmailGenerateBillingAR(ProcessId, CoId, GenerateBy, GenerateOn, Subject, MailFrom, MailTo1, MailTo2, DeptCd, TrTyp, StrTyp, Refno, FileName)
        End Function
        
        ''' <summary>
        ''' Same thirteen values as the synchronous form, followed by the callback and asyncState
        ''' that the channel hands back on completion.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailGenerateBillingAR(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal FileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailGenerateBillingAR
            Return MyBase.Channel.BeginWS_SendEmailGenerateBillingAR(ProcessId, CoId, GenerateBy, GenerateOn, Subject, MailFrom, MailTo1, MailTo2, DeptCd, TrTyp, StrTyp, Refno, FileName, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailGenerateBillingAR(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailGenerateBillingAR
            Return MyBase.Channel.EndWS_SendEmailGenerateBillingAR(result)
        End Function
        
        ''' <summary>
        ''' Thirteen slots, with FileName last at index 12. GenerateBy and GenerateOn sit at 2 and
        ''' 3, where the BuktiPotongSakti array has TenantName and Descp1.
        ''' </summary>
        Private Function OnBeginWS_SendEmailGenerateBillingAR(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim CoId As String = CType(inValues(1),String)
            Dim GenerateBy As String = CType(inValues(2),String)
            Dim GenerateOn As String = CType(inValues(3),String)
            Dim Subject As String = CType(inValues(4),String)
            Dim MailFrom As String = CType(inValues(5),String)
            Dim MailTo1 As String = CType(inValues(6),String)
            Dim MailTo2 As String = CType(inValues(7),String)
            Dim DeptCd As String = CType(inValues(8),String)
            Dim TrTyp As String = CType(inValues(9),String)
            Dim StrTyp As String = CType(inValues(10),String)
            Dim Refno As String = CType(inValues(11),String)
            Dim FileName As String = CType(inValues(12),String)
            Return Me.BeginWS_SendEmailGenerateBillingAR(ProcessId, CoId, GenerateBy, GenerateOn, Subject, MailFrom, MailTo1, MailTo2, DeptCd, TrTyp, StrTyp, Refno, FileName, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Invoked from the framework's callback, not by user code. Any exception from End
        ''' propagates so that ClientBase can place it in the completion arguments.
        ''' </summary>
        Private Function OnEndWS_SendEmailGenerateBillingAR(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailGenerateBillingAR(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs only through InvokeAsync's completion. When nobody subscribes to
        ''' WS_SendEmailGenerateBillingARCompleted, the reply is dropped without error.
        ''' </summary>
        Private Sub OnWS_SendEmailGenerateBillingARCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailGenerateBillingARCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailGenerateBillingARCompleted(Me, New WS_SendEmailGenerateBillingARCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub WS_SendEmailGenerateBillingARAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal FileName As String)
            Me.WS_SendEmailGenerateBillingARAsync(ProcessId, CoId, GenerateBy, GenerateOn, Subject, MailFrom, MailTo1, MailTo2, DeptCd, TrTyp, StrTyp, Refno, FileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Delegates are created lazily, so the first Async call on a client also allocates them,
        ''' and later calls only reuse the fields.
        ''' </summary>
        Public Overloads Sub WS_SendEmailGenerateBillingARAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal FileName As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailGenerateBillingARDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailGenerateBillingARDelegate = AddressOf Me.OnBeginWS_SendEmailGenerateBillingAR
            End If
            If (Me.onEndWS_SendEmailGenerateBillingARDelegate Is Nothing) Then
                Me.onEndWS_SendEmailGenerateBillingARDelegate = AddressOf Me.OnEndWS_SendEmailGenerateBillingAR
            End If
            If (Me.onWS_SendEmailGenerateBillingARCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailGenerateBillingARCompletedDelegate = AddressOf Me.OnWS_SendEmailGenerateBillingARCompleted
            End If
            ' The array length of 13 and its order must match
            ' OnBeginWS_SendEmailGenerateBillingAR, or an IndexOutOfRangeException or a field swap
            ' follows.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailGenerateBillingARDelegate, New Object() {ProcessId, CoId, GenerateBy, GenerateOn, Subject, MailFrom, MailTo1, MailTo2, DeptCd, TrTyp, StrTyp, Refno, FileName}, Me.onEndWS_SendEmailGenerateBillingARDelegate, Me.onWS_SendEmailGenerateBillingARCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Nine parameters, with no bccEmail or UserId, so this operation offers two recipient
        ''' fields and no blind copy field.
        ''' </summary>
        Public Function WS_SendEmailCloseCharge(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String) As String Implements WS_BMSSoap.WS_SendEmailCloseCharge
            Return MyBase.Channel.WS_SendEmailCloseCharge(ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Subject, MailFrom, MailTo1, MailTo2)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailCloseCharge(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailCloseCharge
            Return MyBase.Channel.BeginWS_SendEmailCloseCharge(ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Subject, MailFrom, MailTo1, MailTo2, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailCloseCharge(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailCloseCharge
            Return MyBase.Channel.EndWS_SendEmailCloseCharge(result)
        End Function
        
        ''' <summary>
        ''' Nine slots. Descp1 comes at index 4, after GenerateOn, which differs from its position
        ''' in the other email operations.
        ''' </summary>
        Private Function OnBeginWS_SendEmailCloseCharge(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim CoId As String = CType(inValues(1),String)
            Dim GenerateBy As String = CType(inValues(2),String)
            Dim GenerateOn As String = CType(inValues(3),String)
            Dim Descp1 As String = CType(inValues(4),String)
            Dim Subject As String = CType(inValues(5),String)
            Dim MailFrom As String = CType(inValues(6),String)
            Dim MailTo1 As String = CType(inValues(7),String)
            Dim MailTo2 As String = CType(inValues(8),String)
            Return Me.BeginWS_SendEmailCloseCharge(ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Subject, MailFrom, MailTo1, MailTo2, callback, asyncState)
        End Function
        
        Private Function OnEndWS_SendEmailCloseCharge(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailCloseCharge(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The cast to InvokeAsyncCompletedEventArgs relies on this method being reached only as
        ''' the completion delegate passed to InvokeAsync at the end of
        ''' WS_SendEmailCloseChargeAsync.
        ''' </summary>
        Private Sub OnWS_SendEmailCloseChargeCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailCloseChargeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailCloseChargeCompleted(Me, New WS_SendEmailCloseChargeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub WS_SendEmailCloseChargeAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String)
            Me.WS_SendEmailCloseChargeAsync(ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Subject, MailFrom, MailTo1, MailTo2, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other operations, keyed to the CloseCharge fields.
        ''' </summary>
        Public Overloads Sub WS_SendEmailCloseChargeAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailCloseChargeDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailCloseChargeDelegate = AddressOf Me.OnBeginWS_SendEmailCloseCharge
            End If
            If (Me.onEndWS_SendEmailCloseChargeDelegate Is Nothing) Then
                Me.onEndWS_SendEmailCloseChargeDelegate = AddressOf Me.OnEndWS_SendEmailCloseCharge
            End If
            If (Me.onWS_SendEmailCloseChargeCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailCloseChargeCompletedDelegate = AddressOf Me.OnWS_SendEmailCloseChargeCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailCloseChargeDelegate, New Object() {ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Subject, MailFrom, MailTo1, MailTo2}, Me.onEndWS_SendEmailCloseChargeDelegate, Me.onWS_SendEmailCloseChargeCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Only two values are sent. SplitString is forwarded as one String, and no splitting
        ''' happens on this side.
        ''' </summary>
        Public Function WS_SendEmailARBilling(ByVal ProcessId As String, ByVal SplitString As String) As String Implements WS_BMSSoap.WS_SendEmailARBilling
            Return MyBase.Channel.WS_SendEmailARBilling(ProcessId, SplitString)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailARBilling(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailARBilling
            Return MyBase.Channel.BeginWS_SendEmailARBilling(ProcessId, SplitString, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailARBilling(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailARBilling
            Return MyBase.Channel.EndWS_SendEmailARBilling(result)
        End Function
        
        ''' <summary>
        ''' Two slots: ProcessId at 0 and SplitString at 1.
        ''' </summary>
        Private Function OnBeginWS_SendEmailARBilling(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim SplitString As String = CType(inValues(1),String)
            Return Me.BeginWS_SendEmailARBilling(ProcessId, SplitString, callback, asyncState)
        End Function
        
        Private Function OnEndWS_SendEmailARBilling(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailARBilling(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_SendEmailARBillingCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailARBillingCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailARBillingCompleted(Me, New WS_SendEmailARBillingCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards with a Nothing userState.
        ''' </summary>
        Public Overloads Sub WS_SendEmailARBillingAsync(ByVal ProcessId As String, ByVal SplitString As String)
            Me.WS_SendEmailARBillingAsync(ProcessId, SplitString, Nothing)
        End Sub
        
        ''' <summary>
        ''' The packed array has only two elements, matching the two reads in
        ''' OnBeginWS_SendEmailARBilling.
        ''' </summary>
        Public Overloads Sub WS_SendEmailARBillingAsync(ByVal ProcessId As String, ByVal SplitString As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailARBillingDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailARBillingDelegate = AddressOf Me.OnBeginWS_SendEmailARBilling
            End If
            If (Me.onEndWS_SendEmailARBillingDelegate Is Nothing) Then
                Me.onEndWS_SendEmailARBillingDelegate = AddressOf Me.OnEndWS_SendEmailARBilling
            End If
            If (Me.onWS_SendEmailARBillingCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailARBillingCompletedDelegate = AddressOf Me.OnWS_SendEmailARBillingCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailARBillingDelegate, New Object() {ProcessId, SplitString}, Me.onEndWS_SendEmailARBillingDelegate, Me.onWS_SendEmailARBillingCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Same two-argument shape as WS_SendEmailARBilling but a different contract operation, so
        ''' the two cannot stand in for each other despite identical signatures.
        ''' </summary>
        Public Function WS_SendEmailReminder(ByVal ProcessId As String, ByVal SplitString As String) As String Implements WS_BMSSoap.WS_SendEmailReminder
            Return MyBase.Channel.WS_SendEmailReminder(ProcessId, SplitString)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailReminder(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailReminder
            Return MyBase.Channel.BeginWS_SendEmailReminder(ProcessId, SplitString, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailReminder(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailReminder
            Return MyBase.Channel.EndWS_SendEmailReminder(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the two values placed by WS_SendEmailReminderAsync, in the same order.
        ''' </summary>
        Private Function OnBeginWS_SendEmailReminder(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim SplitString As String = CType(inValues(1),String)
            Return Me.BeginWS_SendEmailReminder(ProcessId, SplitString, callback, asyncState)
        End Function
        
        Private Function OnEndWS_SendEmailReminder(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailReminder(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The reply raised here belongs to the reminder call only. A handler that also listens to
        ''' the ARBilling event gets a separate event per call.
        ''' </summary>
        Private Sub OnWS_SendEmailReminderCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailReminderCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailReminderCompleted(Me, New WS_SendEmailReminderCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub WS_SendEmailReminderAsync(ByVal ProcessId As String, ByVal SplitString As String)
            Me.WS_SendEmailReminderAsync(ProcessId, SplitString, Nothing)
        End Sub
        
        ''' <summary>
        ''' Repeated Async calls on one client reuse these three delegates and can overlap, and
        ''' userState is the only value that tells their completions apart.
        ''' </summary>
        Public Overloads Sub WS_SendEmailReminderAsync(ByVal ProcessId As String, ByVal SplitString As String, ByVal userState As Object)
            If (Me.onBeginWS_SendEmailReminderDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailReminderDelegate = AddressOf Me.OnBeginWS_SendEmailReminder
            End If
            If (Me.onEndWS_SendEmailReminderDelegate Is Nothing) Then
                Me.onEndWS_SendEmailReminderDelegate = AddressOf Me.OnEndWS_SendEmailReminder
            End If
            If (Me.onWS_SendEmailReminderCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailReminderCompletedDelegate = AddressOf Me.OnWS_SendEmailReminderCompleted
            End If
            ' Returns immediately; the String reply arrives through WS_SendEmailReminderCompleted.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailReminderDelegate, New Object() {ProcessId, SplitString}, Me.onEndWS_SendEmailReminderDelegate, Me.onWS_SendEmailReminderCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks until the service answers, then returns its String. The five Strings, VeriCode
        ''' included, are forwarded exactly as given.
        ''' </summary>
        Public Function WS_SendEmailMember(ByVal CompanyId As String, ByVal TenantId As String, ByVal TenantName As String, ByVal EmailId As String, ByVal VeriCode As String) As String Implements WS_BMSSoap.WS_SendEmailMember
            Return MyBase.Channel.WS_SendEmailMember(CompanyId, TenantId, TenantName, EmailId, VeriCode)
        End Function
        
    End Class
    
End Namespace
