' Wraps a SOAP service for notifications, SMS, key lookup and virtual-account creation, deletion
' and reporting, built on WCF ClientBase. Each operation is offered three ways. A blocking call
' forwards straight to MyBase.Channel, and a Begin/End pair forwards to the channel's asynchronous
' methods. An event-based XxxAsync method packs its arguments into an Object array and hands it,
' with cached OnBegin, OnEnd and OnCompleted delegates, to ClientBase.InvokeAsync, which calls
' those three in that order and ends by raising the matching Completed event. The delegate fields
' are the state shared across calls: each is created on first use and reused afterwards.
Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' ClientBase.InvokeAsync calls this end delegate once the channel's asynchronous call
        ''' finishes. Any fault from the service is thrown by EndWS_SendMultipleNotification here,
        ''' and the base class catches it and reports it as the completed event's Error. The string
        ''' reply is boxed into a one-element array because InvokeAsync expects results as Object().
        ''' </summary>
        Private Function OnEndWS_SendMultipleNotification(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendMultipleNotification(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_SendMultipleNotificationCompleted(ByVal state As Object)
            ' The Event-suffixed name is the hidden backing field Visual Basic creates for the
            ' WS_SendMultipleNotificationCompleted event. It is Nothing while no handler is
            ' attached, so the args object is only built when someone is listening.
            If (Not (Me.WS_SendMultipleNotificationCompletedEvent) Is Nothing) Then
                ' ClientBase passes its own InvokeAsyncCompletedEventArgs as the state object, so
                ' this cast holds whenever the method is reached through InvokeAsync. e.Results is
                ' the array from OnEndWS_SendMultipleNotification, or Nothing when the call failed
                ' and e.Error carries the exception.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' ClientBase posts this completion through the synchronization context captured
                ' when the Async call started. Handlers of a call started on a UI thread therefore
                ' run back on that thread.
                RaiseEvent WS_SendMultipleNotificationCompleted(Me, New WS_SendMultipleNotificationCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendMultipleNotificationAsync(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String)
            ' Passes Nothing as userState, so the handler's UserState is Nothing and gives no way
            ' to tell overlapping calls apart.
            Me.WS_SendMultipleNotificationAsync(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendMultipleNotificationAsync(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal userState As Object)
            ' The three delegates are created once and kept in fields, so later calls reuse the
            ' same instances. All three must be set before InvokeAsync, because the base class
            ' calls each of them in turn.
            If (Me.onBeginWS_SendMultipleNotificationDelegate Is Nothing) Then
                Me.onBeginWS_SendMultipleNotificationDelegate = AddressOf Me.OnBeginWS_SendMultipleNotification
            End If
            If (Me.onEndWS_SendMultipleNotificationDelegate Is Nothing) Then
                Me.onEndWS_SendMultipleNotificationDelegate = AddressOf Me.OnEndWS_SendMultipleNotification
            End If
            If (Me.onWS_SendMultipleNotificationCompletedDelegate Is Nothing) Then
                Me.onWS_SendMultipleNotificationCompletedDelegate = AddressOf Me.OnWS_SendMultipleNotificationCompleted
            End If
            ' ClientBase hands this array unchanged to the begin delegate as inValues, so each
            ' value's position must match what that delegate reads. Badge is boxed as an Integer;
            ' the other seven values are strings.
            MyBase.InvokeAsync(Me.onBeginWS_SendMultipleNotificationDelegate, New Object() {CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId}, Me.onEndWS_SendMultipleNotificationDelegate, Me.onWS_SendMultipleNotificationCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_SendSMS(ByVal CoId As String, ByVal CustId As String, ByVal SendId As String, ByVal SendBy As String, ByVal SmsTo As String, ByVal Text As String) As String Implements WS_BMSSoap.WS_SendSMS
            ' Blocking call: the calling thread waits on the channel until the service replies,
            ' and the reply string is returned unchanged. A service or transport fault is thrown
            ' to the caller from here.
            Return MyBase.Channel.WS_SendSMS(CoId, CustId, SendId, SendBy, SmsTo, Text)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendSMS(ByVal CoId As String, ByVal CustId As String, ByVal SendId As String, ByVal SendBy As String, ByVal SmsTo As String, ByVal Text As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendSMS
            ' EditorBrowsable Advanced hides this method from IntelliSense by default. Under the
            ' Begin/End pattern, each IAsyncResult returned here must later be passed to
            ' EndWS_SendSMS to get the reply or its fault.
            Return MyBase.Channel.BeginWS_SendSMS(CoId, CustId, SendId, SendBy, SmsTo, Text, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendSMS(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendSMS
            ' Takes the IAsyncResult from BeginWS_SendSMS. A fault raised by the service surfaces
            ' here as an exception, not in the Begin call.
            Return MyBase.Channel.EndWS_SendSMS(result)
        End Function
        
        ''' <summary>
        ''' Begin delegate for WS_SendSMSAsync. inValues is the six-element array built there, with
        ''' CoId at index 0 through Text at index 5; for example, inValues(4) holds the SmsTo value.
        ''' A shorter array would raise IndexOutOfRangeException, and CType on a Nothing element
        ''' simply yields a Nothing string.
        ''' </summary>
        Private Function OnBeginWS_SendSMS(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim CustId As String = CType(inValues(1),String)
            Dim SendId As String = CType(inValues(2),String)
            Dim SendBy As String = CType(inValues(3),String)
            Dim SmsTo As String = CType(inValues(4),String)
            Dim Text As String = CType(inValues(5),String)
            ' callback and asyncState come from ClientBase and are passed through untouched, since
            ' the base class uses them to reach OnEndWS_SendSMS when the reply arrives.
            Return Me.BeginWS_SendSMS(CoId, CustId, SendId, SendBy, SmsTo, Text, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single string reply so it becomes element 0 of e.Results in
        ''' OnWS_SendSMSCompleted.
        ''' </summary>
        Private Function OnEndWS_SendSMS(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendSMS(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_SendSMSCompleted(ByVal state As Object)
            ' Builds no event args when nothing is subscribed to WS_SendSMSCompleted.
            If (Not (Me.WS_SendSMSCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' e.Cancelled and e.UserState come straight from ClientBase. UserState is the
                ' object given to WS_SendSMSAsync, or Nothing when the shorter overload was used.
                RaiseEvent WS_SendSMSCompleted(Me, New WS_SendSMSCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendSMSAsync(ByVal CoId As String, ByVal CustId As String, ByVal SendId As String, ByVal SendBy As String, ByVal SmsTo As String, ByVal Text As String)
            ' Forwards with a Nothing userState to the overload that does the work.
            Me.WS_SendSMSAsync(CoId, CustId, SendId, SendBy, SmsTo, Text, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendSMSAsync(ByVal CoId As String, ByVal CustId As String, ByVal SendId As String, ByVal SendBy As String, ByVal SmsTo As String, ByVal Text As String, ByVal userState As Object)
            ' Lazily creates and caches the three delegates that InvokeAsync calls in sequence:
            ' begin, end, completed.
            If (Me.onBeginWS_SendSMSDelegate Is Nothing) Then
                Me.onBeginWS_SendSMSDelegate = AddressOf Me.OnBeginWS_SendSMS
            End If
            If (Me.onEndWS_SendSMSDelegate Is Nothing) Then
                Me.onEndWS_SendSMSDelegate = AddressOf Me.OnEndWS_SendSMS
            End If
            If (Me.onWS_SendSMSCompletedDelegate Is Nothing) Then
                Me.onWS_SendSMSCompletedDelegate = AddressOf Me.OnWS_SendSMSCompleted
            End If
            ' Six values in the order OnBeginWS_SendSMS reads them by index. Every element is a
            ' string, so a mismatch would not fail: it would quietly send, for example, the SmsTo
            ' value as Text.
            MyBase.InvokeAsync(Me.onBeginWS_SendSMSDelegate, New Object() {CoId, CustId, SendId, SendBy, SmsTo, Text}, Me.onEndWS_SendSMSDelegate, Me.onWS_SendSMSCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_PGKey(ByVal CompanyId As String) As BPM00100Front.WS_GetPropertyRef.KeyDTO() Implements WS_BMSSoap.WS_PGKey
            ' Returns the service's KeyDTO array without any check, so an empty array or Nothing
            ' from the service reaches the caller as it is.
            Return MyBase.Channel.WS_PGKey(CompanyId)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_PGKey(ByVal CompanyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_PGKey
            ' Starts the key lookup on the channel; the reply is collected by passing the returned
            ' IAsyncResult to EndWS_PGKey.
            Return MyBase.Channel.BeginWS_PGKey(CompanyId, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_PGKey(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.KeyDTO() Implements WS_BMSSoap.EndWS_PGKey
            ' Completes the call begun by BeginWS_PGKey and returns the deserialized KeyDTO array,
            ' or throws the call's fault.
            Return MyBase.Channel.EndWS_PGKey(result)
        End Function
        
        ''' <summary>
        ''' inValues holds only CompanyId, at index 0, as packed by WS_PGKeyAsync.
        ''' </summary>
        Private Function OnBeginWS_PGKey(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Return Me.BeginWS_PGKey(CompanyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the KeyDTO array as a single element rather than spreading it. If the service
        ''' returns three keys, Results has length 1 and Results(0) is the KeyDTO() of length 3.
        ''' </summary>
        Private Function OnEndWS_PGKey(ByVal result As System.IAsyncResult) As Object()
            Dim retVal() As BPM00100Front.WS_GetPropertyRef.KeyDTO = Me.EndWS_PGKey(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_PGKeyCompleted(ByVal state As Object)
            ' Raises WS_PGKeyCompleted only when a handler is attached; the cast relies on the
            ' state coming from ClientBase.InvokeAsync.
            If (Not (Me.WS_PGKeyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_PGKeyCompleted(Me, New WS_PGKeyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_PGKeyAsync(ByVal CompanyId As String)
            ' Forwards with Nothing as userState.
            Me.WS_PGKeyAsync(CompanyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_PGKeyAsync(ByVal CompanyId As String, ByVal userState As Object)
            ' The three delegates are cached on first use, as for the other operations.
            If (Me.onBeginWS_PGKeyDelegate Is Nothing) Then
                Me.onBeginWS_PGKeyDelegate = AddressOf Me.OnBeginWS_PGKey
            End If
            If (Me.onEndWS_PGKeyDelegate Is Nothing) Then
                Me.onEndWS_PGKeyDelegate = AddressOf Me.OnEndWS_PGKey
            End If
            If (Me.onWS_PGKeyCompletedDelegate Is Nothing) Then
                Me.onWS_PGKeyCompletedDelegate = AddressOf Me.OnWS_PGKeyCompleted
            End If
            ' A one-element array carrying CompanyId, matching index 0 in OnBeginWS_PGKey.
            MyBase.InvokeAsync(Me.onBeginWS_PGKeyDelegate, New Object() {CompanyId}, Me.onEndWS_PGKeyDelegate, Me.onWS_PGKeyCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_VACreate(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal Nama As String, ByVal Amount As Double, ByVal Keterangan As String, ByVal ExpiredDate As String, ByVal UserId As String) As String Implements WS_BMSSoap.WS_VACreate
            ' Forwards all eleven arguments in order to the channel. Amount is the only non-string
            ' parameter, and the reply string is returned as received.
            Return MyBase.Channel.WS_VACreate(CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, Nama, Amount, Keterangan, ExpiredDate, UserId)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_VACreate(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal Nama As String, ByVal Amount As Double, ByVal Keterangan As String, ByVal ExpiredDate As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_VACreate
            ' Asynchronous start of the create call. The caller must pair it with EndWS_VACreate
            ' on the returned IAsyncResult.
            Return MyBase.Channel.BeginWS_VACreate(CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, Nama, Amount, Keterangan, ExpiredDate, UserId, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_VACreate(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_VACreate
            ' Returns the create call's reply string, or throws the fault raised during the call.
            Return MyBase.Channel.EndWS_VACreate(result)
        End Function
        
        ''' <summary>
        ''' Unpacks the eleven-element array from WS_VACreateAsync. Amount sits at index 7 as a
        ''' boxed Double, which CType unboxes unchanged; for example, 250000.0 comes out as
        ''' 250000.0. If the order shifted so a string landed at index 7, CType would try to parse
        ''' it as a Double and throw InvalidCastException for non-numeric text.
        ''' </summary>
        Private Function OnBeginWS_VACreate(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim CustId As String = CType(inValues(1),String)
            Dim RequestId As String = CType(inValues(2),String)
            Dim InstitutionCode As String = CType(inValues(3),String)
            Dim BrivaNo As String = CType(inValues(4),String)
            Dim CustCode As String = CType(inValues(5),String)
            Dim Nama As String = CType(inValues(6),String)
            Dim Amount As Double = CType(inValues(7),Double)
            Dim Keterangan As String = CType(inValues(8),String)
            Dim ExpiredDate As String = CType(inValues(9),String)
            Dim UserId As String = CType(inValues(10),String)
            ' Passes callback and asyncState through so ClientBase can run OnEndWS_VACreate when
            ' the reply arrives.
            Return Me.BeginWS_VACreate(CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, Nama, Amount, Keterangan, ExpiredDate, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply string becomes the only element of the results array handed to the completed
        ''' event.
        ''' </summary>
        Private Function OnEndWS_VACreate(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_VACreate(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_VACreateCompleted(ByVal state As Object)
            ' Builds and raises WS_VACreateCompleted only when a handler is attached.
            If (Not (Me.WS_VACreateCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the base-class args into
                ' the operation-specific args type.
                RaiseEvent WS_VACreateCompleted(Me, New WS_VACreateCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_VACreateAsync(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal Nama As String, ByVal Amount As Double, ByVal Keterangan As String, ByVal ExpiredDate As String, ByVal UserId As String)
            ' Forwards with Nothing as userState.
            Me.WS_VACreateAsync(CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, Nama, Amount, Keterangan, ExpiredDate, UserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_VACreateAsync(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal Nama As String, ByVal Amount As Double, ByVal Keterangan As String, ByVal ExpiredDate As String, ByVal UserId As String, ByVal userState As Object)
            ' Caches the begin, end and completed delegates on first use.
            If (Me.onBeginWS_VACreateDelegate Is Nothing) Then
                Me.onBeginWS_VACreateDelegate = AddressOf Me.OnBeginWS_VACreate
            End If
            If (Me.onEndWS_VACreateDelegate Is Nothing) Then
                Me.onEndWS_VACreateDelegate = AddressOf Me.OnEndWS_VACreate
            End If
            If (Me.onWS_VACreateCompletedDelegate Is Nothing) Then
                Me.onWS_VACreateCompletedDelegate = AddressOf Me.OnWS_VACreateCompleted
            End If
            ' Amount is boxed as a Double when placed in this Object array, which is what lets
            ' OnBeginWS_VACreate unbox index 7 with CType. The order of all eleven values must
            ' match that method's indices.
            MyBase.InvokeAsync(Me.onBeginWS_VACreateDelegate, New Object() {CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, Nama, Amount, Keterangan, ExpiredDate, UserId}, Me.onEndWS_VACreateDelegate, Me.onWS_VACreateCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_VADelete(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal UserId As String) As String Implements WS_BMSSoap.WS_VADelete
            ' Seven string arguments forwarded in order; the reply string is returned unchanged.
            Return MyBase.Channel.WS_VADelete(CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, UserId)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_VADelete(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_VADelete
            ' Starts the delete call; its result must be collected through EndWS_VADelete.
            Return MyBase.Channel.BeginWS_VADelete(CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, UserId, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_VADelete(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_VADelete
            ' Returns the delete reply, or throws the fault raised during the call.
            Return MyBase.Channel.EndWS_VADelete(result)
        End Function
        
        ''' <summary>
        ''' Reads seven strings by position from WS_VADeleteAsync's array. Because every element is
        ''' a string, swapping two positions would not fail at run time but would, for example, send
        ''' BrivaNo as CustCode.
        ''' </summary>
        Private Function OnBeginWS_VADelete(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim CustId As String = CType(inValues(1),String)
            Dim RequestId As String = CType(inValues(2),String)
            Dim InstitutionCode As String = CType(inValues(3),String)
            Dim BrivaNo As String = CType(inValues(4),String)
            Dim CustCode As String = CType(inValues(5),String)
            Dim UserId As String = CType(inValues(6),String)
            Return Me.BeginWS_VADelete(CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the reply into the one-element Object array that InvokeAsync expects.
        ''' </summary>
        Private Function OnEndWS_VADelete(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_VADelete(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_VADeleteCompleted(ByVal state As Object)
            ' Skips the cast and the event when WS_VADeleteCompleted has no handlers.
            If (Not (Me.WS_VADeleteCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' UserState is whatever the caller passed to WS_VADeleteAsync, letting a handler
                ' match the reply to its request.
                RaiseEvent WS_VADeleteCompleted(Me, New WS_VADeleteCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_VADeleteAsync(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal UserId As String)
            ' Forwards with Nothing as userState.
            Me.WS_VADeleteAsync(CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, UserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_VADeleteAsync(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal UserId As String, ByVal userState As Object)
            ' Creates each delegate once and keeps it for later calls.
            If (Me.onBeginWS_VADeleteDelegate Is Nothing) Then
                Me.onBeginWS_VADeleteDelegate = AddressOf Me.OnBeginWS_VADelete
            End If
            If (Me.onEndWS_VADeleteDelegate Is Nothing) Then
                Me.onEndWS_VADeleteDelegate = AddressOf Me.OnEndWS_VADelete
            End If
            If (Me.onWS_VADeleteCompletedDelegate Is Nothing) Then
                Me.onWS_VADeleteCompletedDelegate = AddressOf Me.OnWS_VADeleteCompleted
            End If
            ' The order here must match the indices read in OnBeginWS_VADelete, 0 through 6.
            MyBase.InvokeAsync(Me.onBeginWS_VADeleteDelegate, New Object() {CoId, CustId, RequestId, InstitutionCode, BrivaNo, CustCode, UserId}, Me.onEndWS_VADeleteDelegate, Me.onWS_VADeleteCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_VAReport(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal EndDate As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String) As String Implements WS_BMSSoap.WS_VAReport
            ' ClientId and ClientSecret travel as ordinary string arguments beside the date range.
            ' StartDate and EndDate are plain strings, so their format is not checked here and is
            ' left to the service.
            Return MyBase.Channel.WS_VAReport(CoId, InstitutionCode, BrivaNo, StartDate, EndDate, ClientId, ClientSecret, StrUsrId)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_VAReport(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal EndDate As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_VAReport
            ' Starts the report call on the channel; callback and asyncState are handed through
            ' unchanged.
            Return MyBase.Channel.BeginWS_VAReport(CoId, InstitutionCode, BrivaNo, StartDate, EndDate, ClientId, ClientSecret, StrUsrId, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_VAReport(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_VAReport
            ' Returns the report reply string, or throws the fault raised during the call.
            Return MyBase.Channel.EndWS_VAReport(result)
        End Function
        
        ''' <summary>
        ''' Eight-element array: CoId at 0, InstitutionCode at 1, BrivaNo at 2, the dates at 3 and
        ''' 4, the client credentials at 5 and 6, and StrUsrId at 7.
        ''' </summary>
        Private Function OnBeginWS_VAReport(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim InstitutionCode As String = CType(inValues(1),String)
            Dim BrivaNo As String = CType(inValues(2),String)
            Dim StartDate As String = CType(inValues(3),String)
            Dim EndDate As String = CType(inValues(4),String)
            Dim ClientId As String = CType(inValues(5),String)
            Dim ClientSecret As String = CType(inValues(6),String)
            Dim StrUsrId As String = CType(inValues(7),String)
            Return Me.BeginWS_VAReport(CoId, InstitutionCode, BrivaNo, StartDate, EndDate, ClientId, ClientSecret, StrUsrId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the report string so the completed event receives it as Results(0).
        ''' </summary>
        Private Function OnEndWS_VAReport(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_VAReport(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_VAReportCompleted(ByVal state As Object)
            ' The event args are only created when a handler is attached to WS_VAReportCompleted.
            If (Not (Me.WS_VAReportCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_VAReportCompleted(Me, New WS_VAReportCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_VAReportAsync(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal EndDate As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String)
            ' Forwards with Nothing as userState.
            Me.WS_VAReportAsync(CoId, InstitutionCode, BrivaNo, StartDate, EndDate, ClientId, ClientSecret, StrUsrId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_VAReportAsync(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal EndDate As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String, ByVal userState As Object)
            ' Lazily fills the three delegate fields that InvokeAsync needs.
            If (Me.onBeginWS_VAReportDelegate Is Nothing) Then
                Me.onBeginWS_VAReportDelegate = AddressOf Me.OnBeginWS_VAReport
            End If
            If (Me.onEndWS_VAReportDelegate Is Nothing) Then
                Me.onEndWS_VAReportDelegate = AddressOf Me.OnEndWS_VAReport
            End If
            If (Me.onWS_VAReportCompletedDelegate Is Nothing) Then
                Me.onWS_VAReportCompletedDelegate = AddressOf Me.OnWS_VAReportCompleted
            End If
            ' The positions must match OnBeginWS_VAReport; for example, ClientSecret has to stay
            ' at index 6.
            MyBase.InvokeAsync(Me.onBeginWS_VAReportDelegate, New Object() {CoId, InstitutionCode, BrivaNo, StartDate, EndDate, ClientId, ClientSecret, StrUsrId}, Me.onEndWS_VAReportDelegate, Me.onWS_VAReportCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_VAReportTime(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal StartTime As String, ByVal EndDate As String, ByVal EndTime As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String) As String Implements WS_BMSSoap.WS_VAReportTime
            ' Like WS_VAReport, but with StartTime placed after StartDate and EndTime after
            ' EndDate, giving ten string arguments forwarded in that order.
            Return MyBase.Channel.WS_VAReportTime(CoId, InstitutionCode, BrivaNo, StartDate, StartTime, EndDate, EndTime, ClientId, ClientSecret, StrUsrId)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_VAReportTime(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal StartTime As String, ByVal EndDate As String, ByVal EndTime As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_VAReportTime
            ' Asynchronous start of the time-bounded report; pair it with EndWS_VAReportTime.
            Return MyBase.Channel.BeginWS_VAReportTime(CoId, InstitutionCode, BrivaNo, StartDate, StartTime, EndDate, EndTime, ClientId, ClientSecret, StrUsrId, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_VAReportTime(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_VAReportTime
            ' Returns the reply string for the call begun by BeginWS_VAReportTime.
            Return MyBase.Channel.EndWS_VAReportTime(result)
        End Function
        
        ''' <summary>
        ''' Ten-element array: dates at 3 and 5, times at 4 and 6, credentials at 7 and 8, and
        ''' StrUsrId at 9. An off-by-one slip here would silently swap a date with a time, since
        ''' both are strings.
        ''' </summary>
        Private Function OnBeginWS_VAReportTime(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim InstitutionCode As String = CType(inValues(1),String)
            Dim BrivaNo As String = CType(inValues(2),String)
            Dim StartDate As String = CType(inValues(3),String)
            Dim StartTime As String = CType(inValues(4),String)
            Dim EndDate As String = CType(inValues(5),String)
            Dim EndTime As String = CType(inValues(6),String)
            Dim ClientId As String = CType(inValues(7),String)
            Dim ClientSecret As String = CType(inValues(8),String)
            Dim StrUsrId As String = CType(inValues(9),String)
            Return Me.BeginWS_VAReportTime(CoId, InstitutionCode, BrivaNo, StartDate, StartTime, EndDate, EndTime, ClientId, ClientSecret, StrUsrId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The report string becomes the single element of the results array.
        ''' </summary>
        Private Function OnEndWS_VAReportTime(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_VAReportTime(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_VAReportTimeCompleted(ByVal state As Object)
            ' Raises WS_VAReportTimeCompleted only when it has subscribers, wrapping the
            ' base-class results, error, cancel flag and user state.
            If (Not (Me.WS_VAReportTimeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_VAReportTimeCompleted(Me, New WS_VAReportTimeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_VAReportTimeAsync(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal StartTime As String, ByVal EndDate As String, ByVal EndTime As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String)
            ' Forwards with Nothing as userState to the overload taking a state object, as the
            ' other operations' short overloads do.
            Me.WS_VAReportTimeAsync(CoId, InstitutionCode, BrivaNo, StartDate, StartTime, EndDate, EndTime, ClientId, ClientSecret, StrUsrId, Nothing)
        End Sub
        
    End Class
    
End Namespace
