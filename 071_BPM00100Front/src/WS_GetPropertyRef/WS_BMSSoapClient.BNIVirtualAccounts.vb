' Wraps SOAP operations in a WCF ClientBase client, each callable three ways: a blocking call, a
' Begin/End pair of the IAsyncResult pattern, and an event-based XxxAsync call with a Completed
' event. Blocking and Begin/End members forward straight to the channel that ClientBase supplies.
' The event path goes through ClientBase.InvokeAsync: XxxAsync packs its arguments into an Object
' array, a private OnBegin adapter unpacks them by index and calls Begin, OnEnd calls End and
' wraps the string reply in a one-element array, and OnCompleted raises the public event. The
' three adapter delegates per operation live in fields created on first use and reused afterwards.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        '''<remarks/>
        Public Overloads Sub WS_VAReportTimeAsync(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal StartTime As String, ByVal EndDate As String, ByVal EndTime As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String, ByVal userState As Object)
            ' The begin, end and completion delegates are built on the first WS_VAReportTimeAsync
            ' call and kept in instance fields, so later calls reuse them instead of allocating
            ' new ones; each XxxAsync overload below repeats this three-check pattern.
            If (Me.onBeginWS_VAReportTimeDelegate Is Nothing) Then
                Me.onBeginWS_VAReportTimeDelegate = AddressOf Me.OnBeginWS_VAReportTime
            End If
            If (Me.onEndWS_VAReportTimeDelegate Is Nothing) Then
                Me.onEndWS_VAReportTimeDelegate = AddressOf Me.OnEndWS_VAReportTime
            End If
            If (Me.onWS_VAReportTimeCompletedDelegate Is Nothing) Then
                Me.onWS_VAReportTimeCompletedDelegate = AddressOf Me.OnWS_VAReportTimeCompleted
            End If
            ' InvokeAsync hands this ten-element array to the begin delegate as its inValues, so
            ' positions are the contract: CoId at 0 through StrUsrId at 9. The base class runs the
            ' end delegate when the channel finishes and posts the completion delegate, with
            ' userState, to the synchronization context that was current when this call was made.
            MyBase.InvokeAsync(Me.onBeginWS_VAReportTimeDelegate, New Object() {CoId, InstitutionCode, BrivaNo, StartDate, StartTime, EndDate, EndTime, ClientId, ClientSecret, StrUsrId}, Me.onEndWS_VAReportTimeDelegate, Me.onWS_VAReportTimeCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_BNIVASubmit(ByVal CoId As String, ByVal LoginID As String, ByVal CustomerID As String, ByVal CustomerName As String, ByVal TenantID As String, ByVal TenantName As String, ByVal TrGrpID As String, ByVal UserID As String) As String Implements WS_BMSSoap.WS_BNIVASubmit
            ' Blocks the calling thread until the service replies and returns its string
            ' unchanged; nothing here catches exceptions, so a communication error or fault from
            ' the channel reaches the caller directly.
            Return MyBase.Channel.WS_BNIVASubmit(CoId, LoginID, CustomerID, CustomerName, TenantID, TenantName, TrGrpID, UserID)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_BNIVASubmit(ByVal CoId As String, ByVal LoginID As String, ByVal CustomerID As String, ByVal CustomerName As String, ByVal TenantID As String, ByVal TenantName As String, ByVal TrGrpID As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_BNIVASubmit
            ' Starts the call without blocking; the returned IAsyncResult must later be handed to
            ' EndWS_BNIVASubmit, callback runs when the reply arrives, and asyncState comes back
            ' on the result's AsyncState.
            Return MyBase.Channel.BeginWS_BNIVASubmit(CoId, LoginID, CustomerID, CustomerName, TenantID, TenantName, TrGrpID, UserID, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_BNIVASubmit(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_BNIVASubmit
            ' Completes a call started by BeginWS_BNIVASubmit and returns the service's string; if
            ' the reply hasn't arrived yet it waits, and a failure during the call is thrown here
            ' rather than from Begin.
            Return MyBase.Channel.EndWS_BNIVASubmit(result)
        End Function
        
        ''' <summary>
        ''' Adapter in the shape InvokeAsync expects for its begin delegate; it turns the untyped
        ''' argument array back into the eight named parameters.
        ''' </summary>
        Private Function OnBeginWS_BNIVASubmit(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Indices follow the array built in WS_BNIVASubmitAsync: 0 CoId, 1 LoginID, 2
            ' CustomerID, 3 CustomerName, 4 TenantID, 5 TenantName, 6 TrGrpID, 7 UserID; adding or
            ' reordering a parameter means changing both places together.
            Dim CoId As String = CType(inValues(0),String)
            Dim LoginID As String = CType(inValues(1),String)
            Dim CustomerID As String = CType(inValues(2),String)
            Dim CustomerName As String = CType(inValues(3),String)
            Dim TenantID As String = CType(inValues(4),String)
            Dim TenantName As String = CType(inValues(5),String)
            Dim TrGrpID As String = CType(inValues(6),String)
            Dim UserID As String = CType(inValues(7),String)
            ' callback and asyncState come from InvokeAsync and are passed through unchanged,
            ' which is how the base class learns the call finished and then runs the end delegate.
            Return Me.BeginWS_BNIVASubmit(CoId, LoginID, CustomerID, CustomerName, TenantID, TenantName, TrGrpID, UserID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapter in the end-delegate shape: the base class expects results as an Object array, so
        ''' the single string reply becomes element 0 of e.Results in the completion step.
        ''' </summary>
        Private Function OnEndWS_BNIVASubmit(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_BNIVASubmit(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs as the completion step InvokeAsync posts back; state is the base class's
        ''' InvokeAsyncCompletedEventArgs carrying the array from OnEndWS_BNIVASubmit, any error,
        ''' the cancel flag and the caller's userState.
        ''' </summary>
        Private Sub OnWS_BNIVASubmitCompleted(ByVal state As Object)
            ' WS_BNIVASubmitCompletedEvent is the hidden field Visual Basic generates for the
            ' WS_BNIVASubmitCompleted event; when no handler is attached, the cast and the new
            ' event args are skipped.
            If (Not (Me.WS_BNIVASubmitCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' The four values are copied into the operation's own event args; a handler should
                ' check Error and Cancelled before reading the reply, since a failed call carries
                ' an exception instead of a result.
                RaiseEvent WS_BNIVASubmitCompleted(Me, New WS_BNIVASubmitCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_BNIVASubmitAsync(ByVal CoId As String, ByVal LoginID As String, ByVal CustomerID As String, ByVal CustomerName As String, ByVal TenantID As String, ByVal TenantName As String, ByVal TrGrpID As String, ByVal UserID As String)
            ' Overload without userState: Nothing is passed, so the Completed event's UserState is
            ' Nothing and overlapping calls can't be told apart by it.
            Me.WS_BNIVASubmitAsync(CoId, LoginID, CustomerID, CustomerName, TenantID, TenantName, TrGrpID, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_BNIVASubmitAsync(ByVal CoId As String, ByVal LoginID As String, ByVal CustomerID As String, ByVal CustomerName As String, ByVal TenantID As String, ByVal TenantName As String, ByVal TrGrpID As String, ByVal UserID As String, ByVal userState As Object)
            ' Created on the first WS_BNIVASubmitAsync call and kept for later calls on this
            ' client instance.
            If (Me.onBeginWS_BNIVASubmitDelegate Is Nothing) Then
                Me.onBeginWS_BNIVASubmitDelegate = AddressOf Me.OnBeginWS_BNIVASubmit
            End If
            If (Me.onEndWS_BNIVASubmitDelegate Is Nothing) Then
                Me.onEndWS_BNIVASubmitDelegate = AddressOf Me.OnEndWS_BNIVASubmit
            End If
            If (Me.onWS_BNIVASubmitCompletedDelegate Is Nothing) Then
                Me.onWS_BNIVASubmitCompletedDelegate = AddressOf Me.OnWS_BNIVASubmitCompleted
            End If
            ' Example: WS_BNIVASubmitAsync("C1", "L1", "K1", "N1", "T1", "TN", "G1", "U1") yields
            ' an eight-element array whose index 6 is "G1", which OnBeginWS_BNIVASubmit reads back
            ' as TrGrpID.
            MyBase.InvokeAsync(Me.onBeginWS_BNIVASubmitDelegate, New Object() {CoId, LoginID, CustomerID, CustomerName, TenantID, TenantName, TrGrpID, UserID}, Me.onEndWS_BNIVASubmitDelegate, Me.onWS_BNIVASubmitCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_BNIVACancel(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal UserID As String) As String Implements WS_BMSSoap.WS_BNIVACancel
            ' Parameter order differs from WS_BNIVASubmit: TenantID comes second and LoginID
            ' fourth, so positional callers must follow this signature rather than the submit one.
            Return MyBase.Channel.WS_BNIVACancel(CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, UserID)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_BNIVACancel(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_BNIVACancel
            ' Starts the cancel call without blocking; the returned IAsyncResult is what
            ' EndWS_BNIVACancel must receive to finish it.
            Return MyBase.Channel.BeginWS_BNIVACancel(CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, UserID, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_BNIVACancel(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_BNIVACancel
            ' Waits for and returns the cancel reply, throwing here any error raised during the
            ' call.
            Return MyBase.Channel.EndWS_BNIVACancel(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter for the cancel call, used through InvokeAsync by WS_BNIVACancelAsync.
        ''' </summary>
        Private Function OnBeginWS_BNIVACancel(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Indices mirror WS_BNIVACancelAsync: 0 CoId, 1 TenantID, 2 CustomerID, 3 LoginID, 4
            ' PaymentRefNo, 5 TrGrpID, 6 UserID.
            Dim CoId As String = CType(inValues(0),String)
            Dim TenantID As String = CType(inValues(1),String)
            Dim CustomerID As String = CType(inValues(2),String)
            Dim LoginID As String = CType(inValues(3),String)
            Dim PaymentRefNo As String = CType(inValues(4),String)
            Dim TrGrpID As String = CType(inValues(5),String)
            Dim UserID As String = CType(inValues(6),String)
            ' Passes on the base class's callback so completion routes back into InvokeAsync.
            Return Me.BeginWS_BNIVACancel(CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, UserID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the cancel reply as element 0 of the results array the base class expects.
        ''' </summary>
        Private Function OnEndWS_BNIVACancel(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_BNIVACancel(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_BNIVACancelCompleted(ByVal state As Object)
            ' Skips building event args when no handler is attached to WS_BNIVACancelCompleted.
            If (Not (Me.WS_BNIVACancelCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' e.UserState is whatever was given to WS_BNIVACancelAsync, letting a handler
                ' match this completion to its request.
                RaiseEvent WS_BNIVACancelCompleted(Me, New WS_BNIVACancelCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_BNIVACancelAsync(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal UserID As String)
            ' Passes Nothing as userState to the full overload.
            Me.WS_BNIVACancelAsync(CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_BNIVACancelAsync(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal UserID As String, ByVal userState As Object)
            ' Lazily created on the first cancel call and then reused.
            If (Me.onBeginWS_BNIVACancelDelegate Is Nothing) Then
                Me.onBeginWS_BNIVACancelDelegate = AddressOf Me.OnBeginWS_BNIVACancel
            End If
            If (Me.onEndWS_BNIVACancelDelegate Is Nothing) Then
                Me.onEndWS_BNIVACancelDelegate = AddressOf Me.OnEndWS_BNIVACancel
            End If
            If (Me.onWS_BNIVACancelCompletedDelegate Is Nothing) Then
                Me.onWS_BNIVACancelCompletedDelegate = AddressOf Me.OnWS_BNIVACancelCompleted
            End If
            ' Array order here is the order OnBeginWS_BNIVACancel reads; for instance PaymentRefNo
            ' sits at index 4 and UserID at 6.
            MyBase.InvokeAsync(Me.onBeginWS_BNIVACancelDelegate, New Object() {CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, UserID}, Me.onEndWS_BNIVACancelDelegate, Me.onWS_BNIVACancelCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_BNIVAWaitList(ByVal CoId As String, ByVal TenantID As String, ByVal LoginID As String, ByVal UserID As String) As String Implements WS_BMSSoap.WS_BNIVAWaitList
            ' Takes four values, with no customer or payment reference, and returns the service's
            ' string as is.
            Return MyBase.Channel.WS_BNIVAWaitList(CoId, TenantID, LoginID, UserID)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_BNIVAWaitList(ByVal CoId As String, ByVal TenantID As String, ByVal LoginID As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_BNIVAWaitList
            ' Starts the wait-list call; the IAsyncResult must go to EndWS_BNIVAWaitList.
            Return MyBase.Channel.BeginWS_BNIVAWaitList(CoId, TenantID, LoginID, UserID, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_BNIVAWaitList(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_BNIVAWaitList
            ' Waits for the reply if needed and rethrows any call failure.
            Return MyBase.Channel.EndWS_BNIVAWaitList(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter for the wait-list call.
        ''' </summary>
        Private Function OnBeginWS_BNIVAWaitList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Reads the four-element array built by WS_BNIVAWaitListAsync: 0 CoId, 1 TenantID, 2
            ' LoginID, 3 UserID.
            Dim CoId As String = CType(inValues(0),String)
            Dim TenantID As String = CType(inValues(1),String)
            Dim LoginID As String = CType(inValues(2),String)
            Dim UserID As String = CType(inValues(3),String)
            Return Me.BeginWS_BNIVAWaitList(CoId, TenantID, LoginID, UserID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Single string reply wrapped as element 0 of the results array.
        ''' </summary>
        Private Function OnEndWS_BNIVAWaitList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_BNIVAWaitList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_BNIVAWaitListCompleted(ByVal state As Object)
            ' Nothing to do when no handler is attached to WS_BNIVAWaitListCompleted.
            If (Not (Me.WS_BNIVAWaitListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' The reply reaches handlers through the event args built from e.Results.
                RaiseEvent WS_BNIVAWaitListCompleted(Me, New WS_BNIVAWaitListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_BNIVAWaitListAsync(ByVal CoId As String, ByVal TenantID As String, ByVal LoginID As String, ByVal UserID As String)
            ' Passes Nothing as userState.
            Me.WS_BNIVAWaitListAsync(CoId, TenantID, LoginID, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_BNIVAWaitListAsync(ByVal CoId As String, ByVal TenantID As String, ByVal LoginID As String, ByVal UserID As String, ByVal userState As Object)
            ' Delegates created once, on the first wait-list call.
            If (Me.onBeginWS_BNIVAWaitListDelegate Is Nothing) Then
                Me.onBeginWS_BNIVAWaitListDelegate = AddressOf Me.OnBeginWS_BNIVAWaitList
            End If
            If (Me.onEndWS_BNIVAWaitListDelegate Is Nothing) Then
                Me.onEndWS_BNIVAWaitListDelegate = AddressOf Me.OnEndWS_BNIVAWaitList
            End If
            If (Me.onWS_BNIVAWaitListCompletedDelegate Is Nothing) Then
                Me.onWS_BNIVAWaitListCompletedDelegate = AddressOf Me.OnWS_BNIVAWaitListCompleted
            End If
            ' Four values in the order OnBeginWS_BNIVAWaitList reads them.
            MyBase.InvokeAsync(Me.onBeginWS_BNIVAWaitListDelegate, New Object() {CoId, TenantID, LoginID, UserID}, Me.onEndWS_BNIVAWaitListDelegate, Me.onWS_BNIVAWaitListCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_BNIVAPenaltySubmit(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal Viracno As String, ByVal TenantName As String, ByVal UserID As String) As String Implements WS_BMSSoap.WS_BNIVAPenaltySubmit
            ' Nine values; Viracno and TenantName sit between TrGrpID and UserID, unlike the
            ' submit and cancel calls where TrGrpID is followed directly by UserID.
            Return MyBase.Channel.WS_BNIVAPenaltySubmit(CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, Viracno, TenantName, UserID)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_BNIVAPenaltySubmit(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal Viracno As String, ByVal TenantName As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_BNIVAPenaltySubmit
            ' Starts the penalty call; the IAsyncResult must go to EndWS_BNIVAPenaltySubmit.
            Return MyBase.Channel.BeginWS_BNIVAPenaltySubmit(CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, Viracno, TenantName, UserID, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_BNIVAPenaltySubmit(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_BNIVAPenaltySubmit
            ' Returns the penalty reply, waiting if needed and throwing any call failure.
            Return MyBase.Channel.EndWS_BNIVAPenaltySubmit(result)
        End Function
        
        ''' <summary>
        ''' Begin adapter for the penalty call.
        ''' </summary>
        Private Function OnBeginWS_BNIVAPenaltySubmit(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Indices match the nine-element array from WS_BNIVAPenaltySubmitAsync: 0 CoId, 1
            ' TenantID, 2 CustomerID, 3 LoginID, 4 PaymentRefNo, 5 TrGrpID.
            Dim CoId As String = CType(inValues(0),String)
            Dim TenantID As String = CType(inValues(1),String)
            Dim CustomerID As String = CType(inValues(2),String)
            Dim LoginID As String = CType(inValues(3),String)
            Dim PaymentRefNo As String = CType(inValues(4),String)
            Dim TrGrpID As String = CType(inValues(5),String)
            ' Indices 6 and 7 hold Viracno and TenantName; UserID is last at 8.
            Dim Viracno As String = CType(inValues(6),String)
            Dim TenantName As String = CType(inValues(7),String)
            Dim UserID As String = CType(inValues(8),String)
            Return Me.BeginWS_BNIVAPenaltySubmit(CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, Viracno, TenantName, UserID, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the penalty reply as element 0 of the results array.
        ''' </summary>
        Private Function OnEndWS_BNIVAPenaltySubmit(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_BNIVAPenaltySubmit(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_BNIVAPenaltySubmitCompleted(ByVal state As Object)
            ' Skips the work when no handler is attached to WS_BNIVAPenaltySubmitCompleted.
            If (Not (Me.WS_BNIVAPenaltySubmitCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Handlers get the reply, any error, the cancel flag and the caller's userState.
                RaiseEvent WS_BNIVAPenaltySubmitCompleted(Me, New WS_BNIVAPenaltySubmitCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_BNIVAPenaltySubmitAsync(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal Viracno As String, ByVal TenantName As String, ByVal UserID As String)
            ' Passes Nothing as userState.
            Me.WS_BNIVAPenaltySubmitAsync(CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, Viracno, TenantName, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_BNIVAPenaltySubmitAsync(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal Viracno As String, ByVal TenantName As String, ByVal UserID As String, ByVal userState As Object)
            ' Delegates created once, on the first penalty call.
            If (Me.onBeginWS_BNIVAPenaltySubmitDelegate Is Nothing) Then
                Me.onBeginWS_BNIVAPenaltySubmitDelegate = AddressOf Me.OnBeginWS_BNIVAPenaltySubmit
            End If
            If (Me.onEndWS_BNIVAPenaltySubmitDelegate Is Nothing) Then
                Me.onEndWS_BNIVAPenaltySubmitDelegate = AddressOf Me.OnEndWS_BNIVAPenaltySubmit
            End If
            If (Me.onWS_BNIVAPenaltySubmitCompletedDelegate Is Nothing) Then
                Me.onWS_BNIVAPenaltySubmitCompletedDelegate = AddressOf Me.OnWS_BNIVAPenaltySubmitCompleted
            End If
            ' Example: with Viracno "V1" and TenantName "TN", the array holds "V1" at index 6 and
            ' "TN" at index 7, exactly where OnBeginWS_BNIVAPenaltySubmit looks for them.
            MyBase.InvokeAsync(Me.onBeginWS_BNIVAPenaltySubmitDelegate, New Object() {CoId, TenantID, CustomerID, LoginID, PaymentRefNo, TrGrpID, Viracno, TenantName, UserID}, Me.onEndWS_BNIVAPenaltySubmitDelegate, Me.onWS_BNIVAPenaltySubmitCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_SendEmailEBillingBNI(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal FileName As String, ByVal Details As String) As String Implements WS_BMSSoap.WS_SendEmailEBillingBNI
            ' The widest operation here, eighteen values all passed as text, TotalAmt included, so
            ' any number formatting happens in the caller before this call.
            Return MyBase.Channel.WS_SendEmailEBillingBNI(ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId, FileName, Details)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailEBillingBNI(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal FileName As String, ByVal Details As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailEBillingBNI
            ' Starts the e-mail call; the IAsyncResult must go to EndWS_SendEmailEBillingBNI.
            Return MyBase.Channel.BeginWS_SendEmailEBillingBNI(ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId, FileName, Details, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailEBillingBNI(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailEBillingBNI
            ' Returns the e-mail reply, waiting if needed and throwing any call failure.
            Return MyBase.Channel.EndWS_SendEmailEBillingBNI(result)
        End Function
        
        ''' <summary>
        ''' Unpacks eighteen values, indices 0 to 17; ProcessId comes first here rather than CoId,
        ''' unlike the other operations in this file.
        ''' </summary>
        Private Function OnBeginWS_SendEmailEBillingBNI(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim CoId As String = CType(inValues(1),String)
            Dim TrGrpId As String = CType(inValues(2),String)
            Dim TenantId As String = CType(inValues(3),String)
            Dim Viracno As String = CType(inValues(4),String)
            Dim TenantName As String = CType(inValues(5),String)
            ' Index 6 is TotalAmt, after Viracno (4) and TenantName (5).
            Dim TotalAmt As String = CType(inValues(6),String)
            Dim UnitSeries As String = CType(inValues(7),String)
            Dim SayId As String = CType(inValues(8),String)
            Dim SayEn As String = CType(inValues(9),String)
            Dim Period As String = CType(inValues(10),String)
            Dim Subject As String = CType(inValues(11),String)
            Dim MailFrom As String = CType(inValues(12),String)
            ' MailTo1 and MailTo2 sit at 13 and 14, right after MailFrom at 12.
            Dim MailTo1 As String = CType(inValues(13),String)
            Dim MailTo2 As String = CType(inValues(14),String)
            Dim UserId As String = CType(inValues(15),String)
            ' FileName (16) and Details (17) are the two values this operation has beyond
            ' WS_SendEmailEBilling.
            Dim FileName As String = CType(inValues(16),String)
            Dim Details As String = CType(inValues(17),String)
            Return Me.BeginWS_SendEmailEBillingBNI(ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId, FileName, Details, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the e-mail reply as element 0 of the results array.
        ''' </summary>
        Private Function OnEndWS_SendEmailEBillingBNI(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailEBillingBNI(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_SendEmailEBillingBNICompleted(ByVal state As Object)
            ' Skips building event args when no handler is attached to
            ' WS_SendEmailEBillingBNICompleted.
            If (Not (Me.WS_SendEmailEBillingBNICompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' e.UserState lets a handler match this completion to the request that started it.
                RaiseEvent WS_SendEmailEBillingBNICompleted(Me, New WS_SendEmailEBillingBNICompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendEmailEBillingBNIAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal FileName As String, ByVal Details As String)
            ' Passes Nothing as userState.
            Me.WS_SendEmailEBillingBNIAsync(ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId, FileName, Details, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendEmailEBillingBNIAsync(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal FileName As String, ByVal Details As String, ByVal userState As Object)
            ' Delegates created once, on the first e-mail call.
            If (Me.onBeginWS_SendEmailEBillingBNIDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailEBillingBNIDelegate = AddressOf Me.OnBeginWS_SendEmailEBillingBNI
            End If
            If (Me.onEndWS_SendEmailEBillingBNIDelegate Is Nothing) Then
                Me.onEndWS_SendEmailEBillingBNIDelegate = AddressOf Me.OnEndWS_SendEmailEBillingBNI
            End If
            If (Me.onWS_SendEmailEBillingBNICompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailEBillingBNICompletedDelegate = AddressOf Me.OnWS_SendEmailEBillingBNICompleted
            End If
            ' Array order must match the eighteen indices read in OnBeginWS_SendEmailEBillingBNI;
            ' swapping two entries here silently sends each value under the other's name.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailEBillingBNIDelegate, New Object() {ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId, FileName, Details}, Me.onEndWS_SendEmailEBillingBNIDelegate, Me.onWS_SendEmailEBillingBNICompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_SendEmailEBilling(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String) As String Implements WS_BMSSoap.WS_SendEmailEBilling
            ' Same first sixteen values, in the same order, as WS_SendEmailEBillingBNI, without
            ' FileName and Details; the channel's string reply is returned unchanged.
            Return MyBase.Channel.WS_SendEmailEBilling(ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailEBilling(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailEBilling
            ' Starts this e-mail call without blocking; the IAsyncResult must go to
            ' EndWS_SendEmailEBilling.
            Return MyBase.Channel.BeginWS_SendEmailEBilling(ProcessId, CoId, TrGrpId, TenantId, Viracno, TenantName, TotalAmt, UnitSeries, SayId, SayEn, Period, Subject, MailFrom, MailTo1, MailTo2, UserId, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailEBilling(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailEBilling
            ' Returns the reply for a call started by BeginWS_SendEmailEBilling, waiting if it
            ' hasn't arrived and throwing any failure from the call.
            Return MyBase.Channel.EndWS_SendEmailEBilling(result)
        End Function
        
    End Class
End Namespace
