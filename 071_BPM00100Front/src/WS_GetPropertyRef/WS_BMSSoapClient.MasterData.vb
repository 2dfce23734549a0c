Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' HelloWorld has only this userState overload here. The three delegates are the begin, end
        ''' and completion steps that InvokeAsync runs in that order, and they are shared by every
        ''' HelloWorld call made on this client.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' Each delegate is created on first use and kept in a field, so later async calls on
            ' this client reuse the same three delegates. ClientBase.InvokeAsync posts completion
            ' through an AsyncOperation, so when the calling thread has a Windows Forms
            ' synchronization context, the completed event is raised back on that thread.
            If (Me.onBeginHelloWorldDelegate Is Nothing) Then
                ' The checks are not locked, so two threads making a first call at the same moment
                ' may both assign this field. Both delegates point to the same method, so
                ' whichever one stays in the field behaves the same.
                Me.onBeginHelloWorldDelegate = AddressOf Me.OnBeginHelloWorld
            End If
            ' The end delegate runs when the channel signals that the reply has arrived. That can
            ' happen on a thread other than the caller's, so it must not touch UI state.
            If (Me.onEndHelloWorldDelegate Is Nothing) Then
                Me.onEndHelloWorldDelegate = AddressOf Me.OnEndHelloWorld
            End If
            ' The completion delegate is the only one of the three steps that InvokeAsync posts
            ' back through the caller's AsyncOperation. It is therefore the step where handler
            ' code can safely run on the starting thread.
            If (Me.onHelloWorldCompletedDelegate Is Nothing) Then
                Me.onHelloWorldCompletedDelegate = AddressOf Me.OnHelloWorldCompleted
            End If
            ' HelloWorld takes no arguments, so Nothing is passed as the input array and
            ' OnBeginHelloWorld must not index it.
            MyBase.InvokeAsync(Me.onBeginHelloWorldDelegate, Nothing, Me.onEndHelloWorldDelegate, Me.onHelloWorldCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocks the calling thread until the service replies, so a call from the UI thread
        ''' freezes the form for that long. The arguments are forwarded unchanged, with no check for
        ''' null or empty values.
        ''' </summary>
        Public Function WS_GetCompany(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String) As BPM00100Front.WS_GetPropertyRef.CompanyDTO() Implements WS_BMSSoap.WS_GetCompany
            ' ClientBase creates and opens the channel the first time Channel is read. Once the
            ' client has faulted or been closed, this call throws before any request is sent. A
            ' faulted client cannot be reopened, so a new instance is needed.
            Return MyBase.Channel.WS_GetCompany(CoId, CdTyp, CdId, CdCount)
        End Function
        
        ''' <summary>
        ''' Begin and End must pair up: give the IAsyncResult from BeginWS_GetCompany to
        ''' EndWS_GetCompany once. End returns the array or rethrows the service fault. The
        ''' attribute only hides these members from the default IntelliSense list; they remain
        ''' callable.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetCompany(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetCompany
            ' The channel calls callback when the reply arrives. asyncState comes back unchanged
            ' as the AsyncState of the returned IAsyncResult, which lets the caller find its own
            ' data in the callback.
            Return MyBase.Channel.BeginWS_GetCompany(CoId, CdTyp, CdId, CdCount, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndWS_GetCompany can be called from the callback or at any later point. If it is called
        ''' before the reply has arrived, it blocks the calling thread until the reply is in.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetCompany(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.CompanyDTO() Implements WS_BMSSoap.EndWS_GetCompany
            ' A fault raised while the request was in flight is thrown here, not from
            ' BeginWS_GetCompany. Error handling for this pattern therefore belongs around the End
            ' call.
            Return MyBase.Channel.EndWS_GetCompany(result)
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this with the array from WS_GetCompanyAsync, its own completion
        ''' callback and its own state object. Both callback and asyncState must reach
        ''' BeginWS_GetCompany untouched, because InvokeAsync uses them to finish the operation and
        ''' post the completed event.
        ''' </summary>
        Private Function OnBeginWS_GetCompany(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Indexes follow the array built in WS_GetCompanyAsync. CType to String lets Nothing
            ' through, so a null argument reaches the service as null instead of failing here.
            Dim CoId As String = CType(inValues(0),String)
            ' If the array has fewer than four elements, one of these reads throws
            ' IndexOutOfRangeException instead of sending a partial request.
            Dim CdTyp As String = CType(inValues(1),String)
            Dim CdId As String = CType(inValues(2),String)
            Dim CdCount As String = CType(inValues(3),String)
            ' Routing through BeginWS_GetCompany instead of the channel directly gives the public
            ' Begin method and the event-based call a single path to the service.
            Return Me.BeginWS_GetCompany(CoId, CdTyp, CdId, CdCount, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync runs this once per request, after the channel has completed. It runs on the
        ''' completing thread, not the starting one, and only the later completion step is posted
        ''' back.
        ''' </summary>
        Private Function OnEndWS_GetCompany(ByVal result As System.IAsyncResult) As Object()
            ' EndWS_GetCompany also releases the pending call. If it were skipped, the reply would
            ' never be collected and the completed event would get no result.
            Dim retVal As BPM00100Front.WS_GetPropertyRef.CompanyDTO() = Me.EndWS_GetCompany(result)
            ' InvokeAsync passes this array to the completed callback as e.Results, and the event
            ' args take the lookup result from it. It must stay a one-element array holding the
            ' CompanyDTO array.
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The handler check happens when the reply is delivered, not when the call starts. A
        ''' handler attached after WS_GetCompanyAsync but before completion still receives this
        ''' reply.
        ''' </summary>
        Private Sub OnWS_GetCompanyCompleted(ByVal state As Object)
            ' WS_GetCompanyCompletedEvent is the backing field Visual Basic generates for the
            ' WS_GetCompanyCompleted event. It is Nothing while no handler is attached, and in
            ' that case the reply is discarded unread.
            If (Not (Me.WS_GetCompanyCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that InvokeAsync builds. The cast
                ' holds only while this method is registered through WS_GetCompanyAsync and
                ' nowhere else.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' A fault from EndWS_GetCompany arrives here in e.Error instead of being thrown,
                ' and e.Results then holds no usable reply. Handlers must check Error and
                ' Cancelled before reading the result.
                RaiseEvent WS_GetCompanyCompleted(Me, New WS_GetCompanyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' userState is Nothing here, so handlers cannot use it to match this reply to its request.
        ''' </summary>
        Public Overloads Sub WS_GetCompanyAsync(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String)
            ' The call goes to the five-argument overload, so both entry points share the same
            ' lazily created delegates and the same InvokeAsync path.
            Me.WS_GetCompanyAsync(CoId, CdTyp, CdId, CdCount, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every overlapping request of this kind raises the same WS_GetCompanyCompleted event, in
        ''' completion order rather than call order. Pass a distinct userState to tell the replies
        ''' apart.
        ''' </summary>
        Public Overloads Sub WS_GetCompanyAsync(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal userState As Object)
            ' The three delegate fields hold no per-call data. Each request carries its own inputs
            ' in the Object array and its own state inside InvokeAsync, so any number of pending
            ' company calls can share these fields.
            If (Me.onBeginWS_GetCompanyDelegate Is Nothing) Then
                Me.onBeginWS_GetCompanyDelegate = AddressOf Me.OnBeginWS_GetCompany
            End If
            If (Me.onEndWS_GetCompanyDelegate Is Nothing) Then
                Me.onEndWS_GetCompanyDelegate = AddressOf Me.OnEndWS_GetCompany
            End If
            If (Me.onWS_GetCompanyCompletedDelegate Is Nothing) Then
                Me.onWS_GetCompanyCompletedDelegate = AddressOf Me.OnWS_GetCompanyCompleted
            End If
            ' The array order must match the indexes OnBeginWS_GetCompany reads: CoId 0, CdTyp 1,
            ' CdId 2, CdCount 3. All four are strings, so reordering either side still casts
            ' without error and just sends the values to the wrong parameters.
            MyBase.InvokeAsync(Me.onBeginWS_GetCompanyDelegate, New Object() {CoId, CdTyp, CdId, CdCount}, Me.onEndWS_GetCompanyDelegate, Me.onWS_GetCompanyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This is a blocking call like the other direct lookups; run it off the UI thread or use
        ''' WS_GetPropertyAsync instead.
        ''' </summary>
        Public Function WS_GetProperty(ByVal CoId As String, ByVal PropertyId As String) As BPM00100Front.WS_GetPropertyRef.PropertyDTO() Implements WS_BMSSoap.WS_GetProperty
            ' The PropertyDTO array is returned exactly as deserialised from the reply, with no
            ' check for Nothing or for an empty array, so callers must handle both.
            Return MyBase.Channel.WS_GetProperty(CoId, PropertyId)
        End Function
        
        ''' <summary>
        ''' The pairing rule is the same as for the company lookup: each IAsyncResult from this
        ''' method goes to EndWS_GetProperty once.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetProperty(ByVal CoId As String, ByVal PropertyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetProperty
            Return MyBase.Channel.BeginWS_GetProperty(CoId, PropertyId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetProperty(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.PropertyDTO() Implements WS_BMSSoap.EndWS_GetProperty
            ' If this is called before the reply arrives, it blocks. A fault raised during the
            ' request is thrown here.
            Return MyBase.Channel.EndWS_GetProperty(result)
        End Function
        
        ''' <summary>
        ''' The inValues array is the one built in WS_GetPropertyAsync. callback and asyncState
        ''' belong to InvokeAsync and are forwarded untouched so that InvokeAsync can complete the
        ''' call.
        ''' </summary>
        Private Function OnBeginWS_GetProperty(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            ' If the array has only one element, the read at index 1 throws before any request is
            ' sent.
            Dim PropertyId As String = CType(inValues(1),String)
            Return Me.BeginWS_GetProperty(CoId, PropertyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wrapping each typed reply in Object() lets a single EndOperationDelegate signature serve
        ''' every operation, whatever DTO array it returns.
        ''' </summary>
        Private Function OnEndWS_GetProperty(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.PropertyDTO() = Me.EndWS_GetProperty(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The event args are built only while a handler is attached. Nothing reads them otherwise,
        ''' so the cast and allocation are skipped.
        ''' </summary>
        Private Sub OnWS_GetPropertyCompleted(ByVal state As Object)
            ' With no handler attached, the property reply is discarded and any fault in e.Error
            ' goes unseen.
            If (Not (Me.WS_GetPropertyCompletedEvent) Is Nothing) Then
                ' Results, Error, Cancelled and UserState are copied as InvokeAsync supplied them,
                ' and this method adds no checks of its own. Handlers see exactly what the channel
                ' and InvokeAsync produced.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' RaiseEvent calls the attached handlers one after another on the current thread.
                ' A slow handler delays any other work queued on that thread.
                RaiseEvent WS_GetPropertyCompleted(Me, New WS_GetPropertyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This overload passes Nothing as the userState, and the request still goes through the
        ''' userState overload with its cached delegates.
        ''' </summary>
        Public Overloads Sub WS_GetPropertyAsync(ByVal CoId As String, ByVal PropertyId As String)
            Me.WS_GetPropertyAsync(CoId, PropertyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' This returns as soon as the request has been started, and the PropertyDTO array arrives
        ''' later through WS_GetPropertyCompleted. Several calls can be pending at once, and they
        ''' all report through that same event.
        ''' </summary>
        Public Overloads Sub WS_GetPropertyAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal userState As Object)
            ' Each field is checked separately, so each delegate is created only once per client
            ' instance, on the first asynchronous property call.
            If (Me.onBeginWS_GetPropertyDelegate Is Nothing) Then
                Me.onBeginWS_GetPropertyDelegate = AddressOf Me.OnBeginWS_GetProperty
            End If
            If (Me.onEndWS_GetPropertyDelegate Is Nothing) Then
                Me.onEndWS_GetPropertyDelegate = AddressOf Me.OnEndWS_GetProperty
            End If
            If (Me.onWS_GetPropertyCompletedDelegate Is Nothing) Then
                Me.onWS_GetPropertyCompletedDelegate = AddressOf Me.OnWS_GetPropertyCompleted
            End If
            ' CoId goes at index 0 and PropertyId at index 1, matching what OnBeginWS_GetProperty
            ' reads. Both are strings, so a swap would go undetected.
            MyBase.InvokeAsync(Me.onBeginWS_GetPropertyDelegate, New Object() {CoId, PropertyId}, Me.onEndWS_GetPropertyDelegate, Me.onWS_GetPropertyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' A building lookup is scoped by company and property as well as by BuildingId. All three
        ''' strings are forwarded as given, and the call blocks until the reply arrives.
        ''' </summary>
        Public Function WS_GetBuilding(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String) As BPM00100Front.WS_GetPropertyRef.BuildingDTO() Implements WS_BMSSoap.WS_GetBuilding
            Return MyBase.Channel.WS_GetBuilding(CoId, PropertyId, BuildingId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetBuilding(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetBuilding
            ' callback and asyncState are handed to the channel untouched, and asyncState comes
            ' back as the AsyncState of the returned IAsyncResult.
            Return MyBase.Channel.BeginWS_GetBuilding(CoId, PropertyId, BuildingId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetBuilding(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.BuildingDTO() Implements WS_BMSSoap.EndWS_GetBuilding
            ' This ends a BeginWS_GetBuilding call. Any fault from the service surfaces here, and
            ' the call blocks if the reply has not yet arrived.
            Return MyBase.Channel.EndWS_GetBuilding(result)
        End Function
        
        ''' <summary>
        ''' The three reads must mirror the array in WS_GetBuildingAsync. BuildingId is last, at
        ''' index 2, so an array of two elements fails at that read.
        ''' </summary>
        Private Function OnBeginWS_GetBuilding(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim PropertyId As String = CType(inValues(1),String)
            Dim BuildingId As String = CType(inValues(2),String)
            Return Me.BeginWS_GetBuilding(CoId, PropertyId, BuildingId, callback, asyncState)
        End Function
        
        Private Function OnEndWS_GetBuilding(ByVal result As System.IAsyncResult) As Object()
            ' As with the other lookups, the BuildingDTO array must be the sole element, since the
            ' completed event args read the result from that one slot.
            Dim retVal As BPM00100Front.WS_GetPropertyRef.BuildingDTO() = Me.EndWS_GetBuilding(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' This follows the same steps as the other completed handlers. It skips the work when no
        ''' handler is attached; otherwise it wraps InvokeAsync's result in building-specific event
        ''' args.
        ''' </summary>
        Private Sub OnWS_GetBuildingCompleted(ByVal state As Object)
            If (Not (Me.WS_GetBuildingCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetBuildingCompleted(Me, New WS_GetBuildingCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This overload has no userState, so a handler cannot tell which building request a reply
        ''' belongs to.
        ''' </summary>
        Public Overloads Sub WS_GetBuildingAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String)
            Me.WS_GetBuildingAsync(CoId, PropertyId, BuildingId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Every asynchronous building request, from either overload, passes through here, so this
        ''' is the one place where its inputs are packed.
        ''' </summary>
        Public Overloads Sub WS_GetBuildingAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetBuildingDelegate Is Nothing) Then
                Me.onBeginWS_GetBuildingDelegate = AddressOf Me.OnBeginWS_GetBuilding
            End If
            If (Me.onEndWS_GetBuildingDelegate Is Nothing) Then
                Me.onEndWS_GetBuildingDelegate = AddressOf Me.OnEndWS_GetBuilding
            End If
            If (Me.onWS_GetBuildingCompletedDelegate Is Nothing) Then
                Me.onWS_GetBuildingCompletedDelegate = AddressOf Me.OnWS_GetBuildingCompleted
            End If
            ' CoId, PropertyId and BuildingId occupy indexes 0 to 2 in the order
            ' OnBeginWS_GetBuilding reads them. Keep both sides aligned when changing parameters.
            MyBase.InvokeAsync(Me.onBeginWS_GetBuildingDelegate, New Object() {CoId, PropertyId, BuildingId}, Me.onEndWS_GetBuildingDelegate, Me.onWS_GetBuildingCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' A floor lookup takes four identifiers. A Nothing in any position is forwarded to the
        ''' service unchanged.
        ''' </summary>
        Public Function WS_GetFloor(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String) As BPM00100Front.WS_GetPropertyRef.FloorDTO() Implements WS_BMSSoap.WS_GetFloor
            Return MyBase.Channel.WS_GetFloor(CoId, PropertyId, BuildingId, FloorId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetFloor(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetFloor
            Return MyBase.Channel.BeginWS_GetFloor(CoId, PropertyId, BuildingId, FloorId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetFloor(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.FloorDTO() Implements WS_BMSSoap.EndWS_GetFloor
            ' This collects the FloorDTO array for a BeginWS_GetFloor call. If it is called early,
            ' it waits for the reply.
            Return MyBase.Channel.EndWS_GetFloor(result)
        End Function
        
        ''' <summary>
        ''' The four reads follow the order of the array in WS_GetFloorAsync, with FloorId last at
        ''' index 3.
        ''' </summary>
        Private Function OnBeginWS_GetFloor(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim PropertyId As String = CType(inValues(1),String)
            Dim BuildingId As String = CType(inValues(2),String)
            Dim FloorId As String = CType(inValues(3),String)
            Return Me.BeginWS_GetFloor(CoId, PropertyId, BuildingId, FloorId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A fault from EndWS_GetFloor leaves this method before the array is built, and
        ''' InvokeAsync then reports it to the completion step.
        ''' </summary>
        Private Function OnEndWS_GetFloor(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.FloorDTO() = Me.EndWS_GetFloor(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' When no handler is attached to WS_GetFloorCompleted, the floor reply is dropped at this
        ''' point.
        ''' </summary>
        Private Sub OnWS_GetFloorCompleted(ByVal state As Object)
            If (Not (Me.WS_GetFloorCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetFloorCompleted(Me, New WS_GetFloorCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request goes through the five-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub WS_GetFloorAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String)
            Me.WS_GetFloorAsync(CoId, PropertyId, BuildingId, FloorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The floor request starts without blocking. Its result and any fault arrive together in
        ''' WS_GetFloorCompleted.
        ''' </summary>
        Public Overloads Sub WS_GetFloorAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetFloorDelegate Is Nothing) Then
                Me.onBeginWS_GetFloorDelegate = AddressOf Me.OnBeginWS_GetFloor
            End If
            If (Me.onEndWS_GetFloorDelegate Is Nothing) Then
                Me.onEndWS_GetFloorDelegate = AddressOf Me.OnEndWS_GetFloor
            End If
            If (Me.onWS_GetFloorCompletedDelegate Is Nothing) Then
                Me.onWS_GetFloorCompletedDelegate = AddressOf Me.OnWS_GetFloorCompleted
            End If
            ' The four identifiers go at indexes 0 to 3 in the order OnBeginWS_GetFloor reads
            ' them. A floor lookup carries its whole parent chain: company, property and building.
            MyBase.InvokeAsync(Me.onBeginWS_GetFloorDelegate, New Object() {CoId, PropertyId, BuildingId, FloorId}, Me.onEndWS_GetFloorDelegate, Me.onWS_GetFloorCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' CurrencyId is the only filter and goes to the service unchanged.
        ''' </summary>
        Public Function WS_GetCurrency(ByVal CurrencyId As String) As BPM00100Front.WS_GetPropertyRef.CurrencyDTO() Implements WS_BMSSoap.WS_GetCurrency
            Return MyBase.Channel.WS_GetCurrency(CurrencyId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetCurrency(ByVal CurrencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetCurrency
            ' This starts the currency request without waiting. The matching EndWS_GetCurrency
            ' returns the CurrencyDTO array or throws the fault.
            Return MyBase.Channel.BeginWS_GetCurrency(CurrencyId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetCurrency(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.CurrencyDTO() Implements WS_BMSSoap.EndWS_GetCurrency
            Return MyBase.Channel.EndWS_GetCurrency(result)
        End Function
        
        ''' <summary>
        ''' Only index 0 is read. Any extra elements in inValues would be ignored, and an empty
        ''' array would fail at this read.
        ''' </summary>
        Private Function OnBeginWS_GetCurrency(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CurrencyId As String = CType(inValues(0),String)
            Return Me.BeginWS_GetCurrency(CurrencyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The CurrencyDTO array becomes the single element of the results array, which is the slot
        ''' the completed event args read from.
        ''' </summary>
        Private Function OnEndWS_GetCurrency(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.CurrencyDTO() = Me.EndWS_GetCurrency(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' When no handler is attached, the currency reply and any fault are discarded here.
        ''' </summary>
        Private Sub OnWS_GetCurrencyCompleted(ByVal state As Object)
            If (Not (Me.WS_GetCurrencyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetCurrencyCompleted(Me, New WS_GetCurrencyCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same effect as passing Nothing as userState to the next overload.
        ''' </summary>
        Public Overloads Sub WS_GetCurrencyAsync(ByVal CurrencyId As String)
            Me.WS_GetCurrencyAsync(CurrencyId, Nothing)
        End Sub
        
        Public Overloads Sub WS_GetCurrencyAsync(ByVal CurrencyId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetCurrencyDelegate Is Nothing) Then
                Me.onBeginWS_GetCurrencyDelegate = AddressOf Me.OnBeginWS_GetCurrency
            End If
            If (Me.onEndWS_GetCurrencyDelegate Is Nothing) Then
                Me.onEndWS_GetCurrencyDelegate = AddressOf Me.OnEndWS_GetCurrency
            End If
            If (Me.onWS_GetCurrencyCompletedDelegate Is Nothing) Then
                Me.onWS_GetCurrencyCompletedDelegate = AddressOf Me.OnWS_GetCurrencyCompleted
            End If
            ' Even a single argument must be wrapped in an array, because OnBeginWS_GetCurrency
            ' reads it from index 0.
            MyBase.InvokeAsync(Me.onBeginWS_GetCurrencyDelegate, New Object() {CurrencyId}, Me.onEndWS_GetCurrencyDelegate, Me.onWS_GetCurrencyCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' CoId and TaxCode are sent exactly as given, with no trimming or case change on this
        ''' side. The call blocks until the TaxDTO array returns.
        ''' </summary>
        Public Function WS_GetTax(ByVal CoId As String, ByVal TaxCode As String) As BPM00100Front.WS_GetPropertyRef.TaxDTO() Implements WS_BMSSoap.WS_GetTax
            Return MyBase.Channel.WS_GetTax(CoId, TaxCode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetTax(ByVal CoId As String, ByVal TaxCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetTax
            ' This is the Begin half of the tax lookup. Its IAsyncResult must later go to
            ' EndWS_GetTax.
            Return MyBase.Channel.BeginWS_GetTax(CoId, TaxCode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetTax(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.TaxDTO() Implements WS_BMSSoap.EndWS_GetTax
            Return MyBase.Channel.EndWS_GetTax(result)
        End Function
        
        ''' <summary>
        ''' CoId is read at index 0 and TaxCode at index 1, then both are forwarded with
        ''' InvokeAsync's callback and state, which are left untouched.
        ''' </summary>
        Private Function OnBeginWS_GetTax(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim TaxCode As String = CType(inValues(1),String)
            Return Me.BeginWS_GetTax(CoId, TaxCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wrapping the TaxDTO array in a one-element Object() matches the results layout that the
        ''' completed event args expect.
        ''' </summary>
        Private Function OnEndWS_GetTax(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.TaxDTO() = Me.EndWS_GetTax(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The args are built only when a handler is listening. Handlers must check Error and
        ''' Cancelled before reading the tax result.
        ''' </summary>
        Private Sub OnWS_GetTaxCompleted(ByVal state As Object)
            If (Not (Me.WS_GetTaxCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetTaxCompleted(Me, New WS_GetTaxCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub WS_GetTaxAsync(ByVal CoId As String, ByVal TaxCode As String)
            Me.WS_GetTaxAsync(CoId, TaxCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The tax request returns immediately. Overlapping tax requests all report through
        ''' WS_GetTaxCompleted, in the order they finish.
        ''' </summary>
        Public Overloads Sub WS_GetTaxAsync(ByVal CoId As String, ByVal TaxCode As String, ByVal userState As Object)
            If (Me.onBeginWS_GetTaxDelegate Is Nothing) Then
                Me.onBeginWS_GetTaxDelegate = AddressOf Me.OnBeginWS_GetTax
            End If
            If (Me.onEndWS_GetTaxDelegate Is Nothing) Then
                Me.onEndWS_GetTaxDelegate = AddressOf Me.OnEndWS_GetTax
            End If
            If (Me.onWS_GetTaxCompletedDelegate Is Nothing) Then
                Me.onWS_GetTaxCompletedDelegate = AddressOf Me.OnWS_GetTaxCompleted
            End If
            ' CoId at 0 and TaxCode at 1 must match the reads in OnBeginWS_GetTax.
            MyBase.InvokeAsync(Me.onBeginWS_GetTaxDelegate, New Object() {CoId, TaxCode}, Me.onEndWS_GetTaxDelegate, Me.onWS_GetTaxCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This has the same four-string parameter list as WS_GetCompany but returns CustomerDTO.
        ''' Because the two signatures match, calling the wrong one still compiles.
        ''' </summary>
        Public Function WS_GetCustomer(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String) As BPM00100Front.WS_GetPropertyRef.CustomerDTO() Implements WS_BMSSoap.WS_GetCustomer
            Return MyBase.Channel.WS_GetCustomer(CoId, CdTyp, CdId, CdCount)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetCustomer(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetCustomer
            ' callback and asyncState are passed through to the channel unchanged.
            Return MyBase.Channel.BeginWS_GetCustomer(CoId, CdTyp, CdId, CdCount, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetCustomer(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.CustomerDTO() Implements WS_BMSSoap.EndWS_GetCustomer
            Return MyBase.Channel.EndWS_GetCustomer(result)
        End Function
        
        ''' <summary>
        ''' These reads mirror OnBeginWS_GetCompany exactly; only the Begin method that is called
        ''' afterwards differs.
        ''' </summary>
        Private Function OnBeginWS_GetCustomer(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim CdTyp As String = CType(inValues(1),String)
            Dim CdId As String = CType(inValues(2),String)
            Dim CdCount As String = CType(inValues(3),String)
            Return Me.BeginWS_GetCustomer(CoId, CdTyp, CdId, CdCount, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault raised by EndWS_GetCustomer leaves this method before the array is built, and
        ''' InvokeAsync hands it to the completion step instead.
        ''' </summary>
        Private Function OnEndWS_GetCustomer(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.CustomerDTO() = Me.EndWS_GetCustomer(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' The event args are built only when a handler is attached to WS_GetCustomerCompleted.
        ''' </summary>
        Private Sub OnWS_GetCustomerCompleted(ByVal state As Object)
            If (Not (Me.WS_GetCustomerCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetCustomerCompleted(Me, New WS_GetCustomerCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub WS_GetCustomerAsync(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String)
            Me.WS_GetCustomerAsync(CoId, CdTyp, CdId, CdCount, Nothing)
        End Sub
        
        ''' <summary>
        ''' This starts the customer lookup without blocking. The CustomerDTO array, or the fault,
        ''' arrives through WS_GetCustomerCompleted.
        ''' </summary>
        Public Overloads Sub WS_GetCustomerAsync(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal userState As Object)
            If (Me.onBeginWS_GetCustomerDelegate Is Nothing) Then
                Me.onBeginWS_GetCustomerDelegate = AddressOf Me.OnBeginWS_GetCustomer
            End If
            If (Me.onEndWS_GetCustomerDelegate Is Nothing) Then
                Me.onEndWS_GetCustomerDelegate = AddressOf Me.OnEndWS_GetCustomer
            End If
            If (Me.onWS_GetCustomerCompletedDelegate Is Nothing) Then
                Me.onWS_GetCustomerCompletedDelegate = AddressOf Me.OnWS_GetCustomerCompleted
            End If
            ' This uses the same four-string layout as the company lookup. Changing the order here
            ' without changing OnBeginWS_GetCustomer sends CdTyp, CdId and CdCount to the wrong
            ' parameters.
            MyBase.InvokeAsync(Me.onBeginWS_GetCustomerDelegate, New Object() {CoId, CdTyp, CdId, CdCount}, Me.onEndWS_GetCustomerDelegate, Me.onWS_GetCustomerCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' UserId is the only input. A Nothing UserId is sent as null, and the MenuAppDTO array is
        ''' returned as received, with no check for Nothing or for an empty array.
        ''' </summary>
        Public Function WS_GetMenuApp(ByVal UserId As String) As BPM00100Front.WS_GetPropertyRef.MenuAppDTO() Implements WS_BMSSoap.WS_GetMenuApp
            Return MyBase.Channel.WS_GetMenuApp(UserId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetMenuApp(ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetMenuApp
            Return MyBase.Channel.BeginWS_GetMenuApp(UserId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetMenuApp(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.MenuAppDTO() Implements WS_BMSSoap.EndWS_GetMenuApp
            Return MyBase.Channel.EndWS_GetMenuApp(result)
        End Function
        
        ''' <summary>
        ''' The single value is read at index 0, so an empty inValues array fails here before any
        ''' request is sent.
        ''' </summary>
        Private Function OnBeginWS_GetMenuApp(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim UserId As String = CType(inValues(0),String)
            Return Me.BeginWS_GetMenuApp(UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The MenuAppDTO array becomes the only element of the results array passed on to the
        ''' completion step.
        ''' </summary>
        Private Function OnEndWS_GetMenuApp(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.MenuAppDTO() = Me.EndWS_GetMenuApp(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' When no handler is listening, the menu reply is dropped here.
        ''' </summary>
        Private Sub OnWS_GetMenuAppCompleted(ByVal state As Object)
            If (Not (Me.WS_GetMenuAppCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetMenuAppCompleted(Me, New WS_GetMenuAppCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub WS_GetMenuAppAsync(ByVal UserId As String)
            Me.WS_GetMenuAppAsync(UserId, Nothing)
        End Sub
        
        ''' <summary>
        ''' This returns immediately. Menu replies for different users can only be told apart
        ''' through the userState passed in.
        ''' </summary>
        Public Overloads Sub WS_GetMenuAppAsync(ByVal UserId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetMenuAppDelegate Is Nothing) Then
                Me.onBeginWS_GetMenuAppDelegate = AddressOf Me.OnBeginWS_GetMenuApp
            End If
            If (Me.onEndWS_GetMenuAppDelegate Is Nothing) Then
                Me.onEndWS_GetMenuAppDelegate = AddressOf Me.OnEndWS_GetMenuApp
            End If
            If (Me.onWS_GetMenuAppCompletedDelegate Is Nothing) Then
                Me.onWS_GetMenuAppCompletedDelegate = AddressOf Me.OnWS_GetMenuAppCompleted
            End If
            ' UserId is the only input and sits at index 0, where OnBeginWS_GetMenuApp reads it.
            MyBase.InvokeAsync(Me.onBeginWS_GetMenuAppDelegate, New Object() {UserId}, Me.onEndWS_GetMenuAppDelegate, Me.onWS_GetMenuAppCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' This is a blocking call. CYear is a string, so the service receives the year in whatever
        ''' format the caller supplies.
        ''' </summary>
        Public Function WS_GetPeriod(ByVal CoId As String, ByVal CYear As String) As BPM00100Front.WS_GetPropertyRef.PeriodDTO() Implements WS_BMSSoap.WS_GetPeriod
            ' CoId and CYear are forwarded to the channel, and the PeriodDTO array is returned as
            ' received, with no check for Nothing or for an empty array.
            Return MyBase.Channel.WS_GetPeriod(CoId, CYear)
        End Function
        
    End Class
    
End Namespace
