' Wraps a SOAP service contract in a WCF client so each remote operation can be called three ways:
' synchronously, through a Begin/End pair, or through an event-based Async method. The synchronous
' and Begin/End members forward straight to the ClientBase channel. Each Async method packs its
' arguments into an object array and passes it to ClientBase.InvokeAsync along with three cached
' delegates. An OnBegin adapter unpacks the array by position and calls Begin, an OnEnd adapter
' calls End and wraps the result in a one-element array, and an OnCompleted adapter raises the
' operation's own completed event. The order of each packed array must match the indices its
' OnBegin adapter reads back.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' Begin half of the asynchronous pattern for the member email call. The EditorBrowsable
        ''' Advanced attribute keeps it out of default IntelliSense lists, which steers callers
        ''' toward WS_SendEmailMemberAsync, while the method stays public for code that wants raw
        ''' IAsyncResult control.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailMember(ByVal CompanyId As String, ByVal TenantId As String, ByVal TenantName As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailMember
            ' The channel does the actual send; the callback fires once the reply arrives. The
            ' returned IAsyncResult must later be passed to EndWS_SendEmailMember to get the
            ' string result or the fault.
            Return MyBase.Channel.BeginWS_SendEmailMember(CompanyId, TenantId, TenantName, EmailId, VeriCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginWS_SendEmailMember on this same client. Calling
        ''' it before completion blocks until the reply arrives.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailMember(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailMember
            ' Any service fault or communication error raised during the call is rethrown here,
            ' not in the Begin call.
            Return MyBase.Channel.EndWS_SendEmailMember(result)
        End Function
        
        ''' <summary>
        ''' Adapter that InvokeAsync calls to start the call. It receives the object array built in
        ''' WS_SendEmailMemberAsync and rebuilds typed arguments from it by index.
        ''' </summary>
        Private Function OnBeginWS_SendEmailMember(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Index 0 to 4 follow the array order CompanyId, TenantId, TenantName, EmailId,
            ' VeriCode. Swapping an entry in the array without changing these indices would send
            ' values under the wrong parameter names with no error, since all five are strings.
            Dim CompanyId As String = CType(inValues(0),String)
            Dim TenantId As String = CType(inValues(1),String)
            Dim TenantName As String = CType(inValues(2),String)
            Dim EmailId As String = CType(inValues(3),String)
            Dim VeriCode As String = CType(inValues(4),String)
            ' The callback and asyncState passed in come from InvokeAsync, not from the caller, so
            ' InvokeAsync can track completion and run the End adapter.
            Return Me.BeginWS_SendEmailMember(CompanyId, TenantId, TenantName, EmailId, VeriCode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapter that InvokeAsync runs after the reply arrives. If EndWS_SendEmailMember throws,
        ''' InvokeAsync captures the exception and passes it on as the Error of the completion
        ''' arguments instead of a result.
        ''' </summary>
        Private Function OnEndWS_SendEmailMember(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailMember(result)
            ' Wrapping the single string in a one-element array is the shape InvokeAsync expects.
            ' The completed-event args read the value back as Results(0).
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the synchronization context captured when the Async method was called, for
        ''' example the UI thread in a desktop client. The state object is the
        ''' InvokeAsyncCompletedEventArgs built by InvokeAsync.
        ''' </summary>
        Private Sub OnWS_SendEmailMemberCompleted(ByVal state As Object)
            ' WS_SendEmailMemberCompletedEvent is the backing field Visual Basic creates for the
            ' event. It is Nothing when no handler is attached; in that case no args are built and
            ' the result is dropped.
            If (Not (Me.WS_SendEmailMemberCompletedEvent) Is Nothing) Then
                ' The cast cannot fail for calls started through WS_SendEmailMemberAsync, because
                ' InvokeAsync always hands this method its own completion args type.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged. A handler
                ' should check Error before reading the result, since Results is not filled when
                ' the End adapter threw.
                RaiseEvent WS_SendEmailMemberCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailMemberCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendEmailMemberAsync(ByVal CompanyId As String, ByVal TenantId As String, ByVal TenantName As String, ByVal EmailId As String, ByVal VeriCode As String)
            ' Passing Nothing as userState means handlers cannot tell overlapping calls apart. Use
            ' the other overload with a distinct token when several calls may be in flight at
            ' once.
            Me.WS_SendEmailMemberAsync(CompanyId, TenantId, TenantName, EmailId, VeriCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendEmailMemberAsync(ByVal CompanyId As String, ByVal TenantId As String, ByVal TenantName As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal userState As Object)
            ' The three delegates are created once per client and then reused, so repeated calls
            ' do not allocate new delegate objects. Each check only assigns when the field is
            ' still Nothing.
            If (Me.onBeginWS_SendEmailMemberDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailMemberDelegate = AddressOf Me.OnBeginWS_SendEmailMember
            End If
            If (Me.onEndWS_SendEmailMemberDelegate Is Nothing) Then
                Me.onEndWS_SendEmailMemberDelegate = AddressOf Me.OnEndWS_SendEmailMember
            End If
            If (Me.onWS_SendEmailMemberCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailMemberCompletedDelegate = AddressOf Me.OnWS_SendEmailMemberCompleted
            End If
            ' Argument order in this array sets the indices OnBeginWS_SendEmailMember reads.
            ' InvokeAsync returns at once; the outcome arrives only through the
            ' WS_SendEmailMemberCompleted event.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailMemberDelegate, New Object() {CompanyId, TenantId, TenantName, EmailId, VeriCode}, Me.onEndWS_SendEmailMemberDelegate, Me.onWS_SendEmailMemberCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_SendEmailHandover(ByVal ProcessId As String, ByVal SplitString As String) As String Implements WS_BMSSoap.WS_SendEmailHandover
            ' Blocking call that returns the service's string reply or throws on a fault. Do not
            ' call it from a UI thread if the service may be slow.
            Return MyBase.Channel.WS_SendEmailHandover(ProcessId, SplitString)
        End Function
        
        ''' <summary>
        ''' Begin half for the handover email; pair it with EndWS_SendEmailHandover using the
        ''' returned IAsyncResult.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendEmailHandover(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendEmailHandover
            Return MyBase.Channel.BeginWS_SendEmailHandover(ProcessId, SplitString, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendEmailHandover(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendEmailHandover
            Return MyBase.Channel.EndWS_SendEmailHandover(result)
        End Function
        
        ''' <summary>
        ''' The two entries match the array {ProcessId, SplitString} built in
        ''' WS_SendEmailHandoverAsync. Index 0 is ProcessId, index 1 is SplitString.
        ''' </summary>
        Private Function OnBeginWS_SendEmailHandover(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim ProcessId As String = CType(inValues(0),String)
            Dim SplitString As String = CType(inValues(1),String)
            Return Me.BeginWS_SendEmailHandover(ProcessId, SplitString, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The string reply becomes Results(0) of the completion args; exceptions from the End call
        ''' are reported as Error rather than thrown to the caller.
        ''' </summary>
        Private Function OnEndWS_SendEmailHandover(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_SendEmailHandover(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds the handover completed args only if a handler is subscribed; otherwise the
        ''' finished call is ignored.
        ''' </summary>
        Private Sub OnWS_SendEmailHandoverCompleted(ByVal state As Object)
            If (Not (Me.WS_SendEmailHandoverCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_SendEmailHandoverCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_SendEmailHandoverCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendEmailHandoverAsync(ByVal ProcessId As String, ByVal SplitString As String)
            ' Forwards with a Nothing userState; the completed event's UserState will then be
            ' Nothing.
            Me.WS_SendEmailHandoverAsync(ProcessId, SplitString, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_SendEmailHandoverAsync(ByVal ProcessId As String, ByVal SplitString As String, ByVal userState As Object)
            ' Lazy, one-time binding of the begin, end and completed adapters, shared by every
            ' later call on this client instance.
            If (Me.onBeginWS_SendEmailHandoverDelegate Is Nothing) Then
                Me.onBeginWS_SendEmailHandoverDelegate = AddressOf Me.OnBeginWS_SendEmailHandover
            End If
            If (Me.onEndWS_SendEmailHandoverDelegate Is Nothing) Then
                Me.onEndWS_SendEmailHandoverDelegate = AddressOf Me.OnEndWS_SendEmailHandover
            End If
            If (Me.onWS_SendEmailHandoverCompletedDelegate Is Nothing) Then
                Me.onWS_SendEmailHandoverCompletedDelegate = AddressOf Me.OnWS_SendEmailHandoverCompleted
            End If
            ' The packed argument count and order here must stay in step with
            ' OnBeginWS_SendEmailHandover, which reads exactly indices 0 and 1.
            MyBase.InvokeAsync(Me.onBeginWS_SendEmailHandoverDelegate, New Object() {ProcessId, SplitString}, Me.onEndWS_SendEmailHandoverDelegate, Me.onWS_SendEmailHandoverCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_GetLocation(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String) As BPM00100Front.WS_GetPropertyRef.LocationDTO() Implements WS_BMSSoap.WS_GetLocation
            ' Returns the service's LocationDTO array directly. The nine string filters go to the
            ' channel in the same order as the contract declares them.
            Return MyBase.Channel.WS_GetLocation(coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode)
        End Function
        
        ''' <summary>
        ''' Begin half of the location lookup. The same nine filters come first, then the callback
        ''' and asyncState used by the pattern.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetLocation(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetLocation
            Return MyBase.Channel.BeginWS_GetLocation(coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetLocation(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.LocationDTO() Implements WS_BMSSoap.EndWS_GetLocation
            Return MyBase.Channel.EndWS_GetLocation(result)
        End Function
        
        ''' <summary>
        ''' Unpacks nine values from the array built in WS_GetLocationAsync. Every one is a String,
        ''' so a reordered array would still run but query with shifted filters.
        ''' </summary>
        Private Function OnBeginWS_GetLocation(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim coid As String = CType(inValues(0),String)
            Dim asloccd As String = CType(inValues(1),String)
            Dim assetcd As String = CType(inValues(2),String)
            Dim propid As String = CType(inValues(3),String)
            Dim bldid As String = CType(inValues(4),String)
            Dim flrid As String = CType(inValues(5),String)
            Dim unitid As String = CType(inValues(6),String)
            Dim aunitid As String = CType(inValues(7),String)
            ' Index 8 is mode, the last filter. Index 9 is not read because userState is passed to
            ' InvokeAsync separately, not inside this array.
            Dim mode As String = CType(inValues(8),String)
            Return Me.BeginWS_GetLocation(coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The whole LocationDTO array is stored as one element, so Results(0) holds the array
        ''' rather than its individual items.
        ''' </summary>
        Private Function OnEndWS_GetLocation(ByVal result As System.IAsyncResult) As Object()
            ' The End call returns the DTO array; it is placed into Results as one object.
            Dim retVal() As BPM00100Front.WS_GetPropertyRef.LocationDTO = Me.EndWS_GetLocation(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts the library completion args into WS_GetLocationCompletedEventArgs, which gives
        ''' handlers a typed view of the DTO array.
        ''' </summary>
        Private Sub OnWS_GetLocationCompleted(ByVal state As Object)
            If (Not (Me.WS_GetLocationCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetLocationCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_GetLocationCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_GetLocationAsync(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String)
            ' Convenience overload; forwards all nine filters unchanged with a Nothing userState.
            Me.WS_GetLocationAsync(coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_GetLocationAsync(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String, ByVal userState As Object)
            ' Binds the three location adapters on first use and keeps them for reuse by later
            ' calls.
            If (Me.onBeginWS_GetLocationDelegate Is Nothing) Then
                Me.onBeginWS_GetLocationDelegate = AddressOf Me.OnBeginWS_GetLocation
            End If
            If (Me.onEndWS_GetLocationDelegate Is Nothing) Then
                Me.onEndWS_GetLocationDelegate = AddressOf Me.OnEndWS_GetLocation
            End If
            If (Me.onWS_GetLocationCompletedDelegate Is Nothing) Then
                Me.onWS_GetLocationCompletedDelegate = AddressOf Me.OnWS_GetLocationCompleted
            End If
            ' The nine filters are packed as coid, asloccd, assetcd, propid, bldid, flrid, unitid,
            ' aunitid, mode, matching indices 0 to 8 in OnBeginWS_GetLocation.
            MyBase.InvokeAsync(Me.onBeginWS_GetLocationDelegate, New Object() {coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode}, Me.onEndWS_GetLocationDelegate, Me.onWS_GetLocationCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_GetAsset(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String) As BPM00100Front.WS_GetPropertyRef.AssetDTO() Implements WS_BMSSoap.WS_GetAsset
            ' Same nine filter parameters as WS_GetLocation, but the service returns AssetDTO
            ' records instead of LocationDTO.
            Return MyBase.Channel.WS_GetAsset(coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetAsset(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetAsset
            Return MyBase.Channel.BeginWS_GetAsset(coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetAsset(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.AssetDTO() Implements WS_BMSSoap.EndWS_GetAsset
            Return MyBase.Channel.EndWS_GetAsset(result)
        End Function
        
        ''' <summary>
        ''' Reads the nine asset filters back from indices 0 to 8 in the same order WS_GetAssetAsync
        ''' packed them.
        ''' </summary>
        Private Function OnBeginWS_GetAsset(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim coid As String = CType(inValues(0),String)
            Dim asloccd As String = CType(inValues(1),String)
            Dim assetcd As String = CType(inValues(2),String)
            Dim propid As String = CType(inValues(3),String)
            Dim bldid As String = CType(inValues(4),String)
            Dim flrid As String = CType(inValues(5),String)
            Dim unitid As String = CType(inValues(6),String)
            Dim aunitid As String = CType(inValues(7),String)
            Dim mode As String = CType(inValues(8),String)
            Return Me.BeginWS_GetAsset(coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the AssetDTO array as the single element of the result array that InvokeAsync
        ''' passes to the completion adapter.
        ''' </summary>
        Private Function OnEndWS_GetAsset(ByVal result As System.IAsyncResult) As Object()
            Dim retVal() As BPM00100Front.WS_GetPropertyRef.AssetDTO = Me.EndWS_GetAsset(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetAssetCompleted only when a handler is attached; the asset array reaches the
        ''' handler through the typed event args.
        ''' </summary>
        Private Sub OnWS_GetAssetCompleted(ByVal state As Object)
            If (Not (Me.WS_GetAssetCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetAssetCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_GetAssetCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_GetAssetAsync(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String)
            ' Forwards to the full overload with a Nothing userState.
            Me.WS_GetAssetAsync(coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_GetAssetAsync(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String, ByVal userState As Object)
            ' One-time creation of the asset adapter delegates, reused by every later
            ' WS_GetAssetAsync call on this client.
            If (Me.onBeginWS_GetAssetDelegate Is Nothing) Then
                Me.onBeginWS_GetAssetDelegate = AddressOf Me.OnBeginWS_GetAsset
            End If
            If (Me.onEndWS_GetAssetDelegate Is Nothing) Then
                Me.onEndWS_GetAssetDelegate = AddressOf Me.OnEndWS_GetAsset
            End If
            If (Me.onWS_GetAssetCompletedDelegate Is Nothing) Then
                Me.onWS_GetAssetCompletedDelegate = AddressOf Me.OnWS_GetAssetCompleted
            End If
            ' Packed order must match OnBeginWS_GetAsset. For example, a mode value given last
            ' here is read from index 8 there.
            MyBase.InvokeAsync(Me.onBeginWS_GetAssetDelegate, New Object() {coid, asloccd, assetcd, propid, bldid, flrid, unitid, aunitid, mode}, Me.onEndWS_GetAssetDelegate, Me.onWS_GetAssetCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_RatingUpdate(ByVal CoId As String, ByVal CallNo As String, ByVal Rating As Double, ByVal RatDescp As String, ByVal UsrId As String) As String Implements WS_BMSSoap.WS_RatingUpdate
            ' Sends a numeric Rating as a Double alongside the string identifiers; the service's
            ' reply string is returned as is.
            Return MyBase.Channel.WS_RatingUpdate(CoId, CallNo, Rating, RatDescp, UsrId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_RatingUpdate(ByVal CoId As String, ByVal CallNo As String, ByVal Rating As Double, ByVal RatDescp As String, ByVal UsrId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_RatingUpdate
            Return MyBase.Channel.BeginWS_RatingUpdate(CoId, CallNo, Rating, RatDescp, UsrId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_RatingUpdate(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_RatingUpdate
            Return MyBase.Channel.EndWS_RatingUpdate(result)
        End Function
        
        ''' <summary>
        ''' Unlike the other adapters, index 2 holds a boxed Double, not a String, so this adapter
        ''' mixes conversion types.
        ''' </summary>
        Private Function OnBeginWS_RatingUpdate(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim CallNo As String = CType(inValues(1),String)
            ' With Option Strict On the Object must be converted explicitly. CType unboxes the
            ' Double that WS_RatingUpdateAsync put into the array; for example, a rating of 4.5
            ' packed there comes back as 4.5.
            Dim Rating As Double = CType(inValues(2),Double)
            Dim RatDescp As String = CType(inValues(3),String)
            Dim UsrId As String = CType(inValues(4),String)
            Return Me.BeginWS_RatingUpdate(CoId, CallNo, Rating, RatDescp, UsrId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply string becomes Results(0); a fault from the End call surfaces as Error in the
        ''' completed event.
        ''' </summary>
        Private Function OnEndWS_RatingUpdate(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_RatingUpdate(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds the typed rating completed args from the library args, skipping the work when
        ''' nothing listens.
        ''' </summary>
        Private Sub OnWS_RatingUpdateCompleted(ByVal state As Object)
            If (Not (Me.WS_RatingUpdateCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_RatingUpdateCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_RatingUpdateCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_RatingUpdateAsync(ByVal CoId As String, ByVal CallNo As String, ByVal Rating As Double, ByVal RatDescp As String, ByVal UsrId As String)
            ' Passes Nothing as userState, so handlers receive Nothing in UserState.
            Me.WS_RatingUpdateAsync(CoId, CallNo, Rating, RatDescp, UsrId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_RatingUpdateAsync(ByVal CoId As String, ByVal CallNo As String, ByVal Rating As Double, ByVal RatDescp As String, ByVal UsrId As String, ByVal userState As Object)
            ' Rating adapters are bound lazily once per client and reused afterwards.
            If (Me.onBeginWS_RatingUpdateDelegate Is Nothing) Then
                Me.onBeginWS_RatingUpdateDelegate = AddressOf Me.OnBeginWS_RatingUpdate
            End If
            If (Me.onEndWS_RatingUpdateDelegate Is Nothing) Then
                Me.onEndWS_RatingUpdateDelegate = AddressOf Me.OnEndWS_RatingUpdate
            End If
            If (Me.onWS_RatingUpdateCompletedDelegate Is Nothing) Then
                Me.onWS_RatingUpdateCompletedDelegate = AddressOf Me.OnWS_RatingUpdateCompleted
            End If
            ' Rating is boxed into the Object array here; OnBeginWS_RatingUpdate depends on it
            ' staying at index 2.
            MyBase.InvokeAsync(Me.onBeginWS_RatingUpdateDelegate, New Object() {CoId, CallNo, Rating, RatDescp, UsrId}, Me.onEndWS_RatingUpdateDelegate, Me.onWS_RatingUpdateCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_CloseCare(ByVal CoId As String, ByVal CallNo As String, ByVal UsrId As String) As String Implements WS_BMSSoap.WS_CloseCare
            ' Three string arguments, returning the service's reply string; it blocks until the
            ' reply arrives or a fault is thrown.
            Return MyBase.Channel.WS_CloseCare(CoId, CallNo, UsrId)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_CloseCare(ByVal CoId As String, ByVal CallNo As String, ByVal UsrId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_CloseCare
            Return MyBase.Channel.BeginWS_CloseCare(CoId, CallNo, UsrId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_CloseCare(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_CloseCare
            Return MyBase.Channel.EndWS_CloseCare(result)
        End Function
        
        ''' <summary>
        ''' Indices 0 to 2 follow the packed order CoId, CallNo, UsrId. For example,
        ''' WS_CloseCareAsync called with a company, call number and user arrives here as
        ''' inValues(0), (1) and (2) in that order.
        ''' </summary>
        Private Function OnBeginWS_CloseCare(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim CallNo As String = CType(inValues(1),String)
            Dim UsrId As String = CType(inValues(2),String)
            Return Me.BeginWS_CloseCare(CoId, CallNo, UsrId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Single string result, wrapped for InvokeAsync like the other operations.
        ''' </summary>
        Private Function OnEndWS_CloseCare(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_CloseCare(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_CloseCareCompleted with the copied result, error, cancel flag and user state
        ''' when a handler exists.
        ''' </summary>
        Private Sub OnWS_CloseCareCompleted(ByVal state As Object)
            If (Not (Me.WS_CloseCareCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_CloseCareCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_CloseCareCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_CloseCareAsync(ByVal CoId As String, ByVal CallNo As String, ByVal UsrId As String)
            ' Short overload without a state token; it forwards Nothing.
            Me.WS_CloseCareAsync(CoId, CallNo, UsrId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_CloseCareAsync(ByVal CoId As String, ByVal CallNo As String, ByVal UsrId As String, ByVal userState As Object)
            ' Creates the close adapters on first use only and keeps them for later calls.
            If (Me.onBeginWS_CloseCareDelegate Is Nothing) Then
                Me.onBeginWS_CloseCareDelegate = AddressOf Me.OnBeginWS_CloseCare
            End If
            If (Me.onEndWS_CloseCareDelegate Is Nothing) Then
                Me.onEndWS_CloseCareDelegate = AddressOf Me.OnEndWS_CloseCare
            End If
            If (Me.onWS_CloseCareCompletedDelegate Is Nothing) Then
                Me.onWS_CloseCareCompletedDelegate = AddressOf Me.OnWS_CloseCareCompleted
            End If
            ' The three identifiers are packed in the same order OnBeginWS_CloseCare reads them
            ' back.
            MyBase.InvokeAsync(Me.onBeginWS_CloseCareDelegate, New Object() {CoId, CallNo, UsrId}, Me.onEndWS_CloseCareDelegate, Me.onWS_CloseCareCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_GetVersionNo() As String Implements WS_BMSSoap.WS_GetVersionNo
            ' Parameterless service call; the channel's reply string is returned unchanged.
            Return MyBase.Channel.WS_GetVersionNo
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetVersionNo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetVersionNo
            Return MyBase.Channel.BeginWS_GetVersionNo(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetVersionNo(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_GetVersionNo
            Return MyBase.Channel.EndWS_GetVersionNo(result)
        End Function
        
        ''' <summary>
        ''' This operation takes no inputs, so inValues is Nothing here and is never read.
        ''' </summary>
        Private Function OnBeginWS_GetVersionNo(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the pattern's callback and asyncState are passed on.
            Return Me.BeginWS_GetVersionNo(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the returned string so the completion args can expose it as Results(0).
        ''' </summary>
        Private Function OnEndWS_GetVersionNo(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_GetVersionNo(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Typed completed args are built only when WS_GetVersionNoCompleted has a handler.
        ''' </summary>
        Private Sub OnWS_GetVersionNoCompleted(ByVal state As Object)
            If (Not (Me.WS_GetVersionNoCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetVersionNoCompleted(Me, New BPM00100Front.WS_GetPropertyRef.WS_GetVersionNoCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_GetVersionNoAsync()
            ' Forwards with a Nothing userState.
            Me.WS_GetVersionNoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WS_GetVersionNoAsync(ByVal userState As Object)
            ' One-time binding of the three delegates for this operation, reused on later calls.
            If (Me.onBeginWS_GetVersionNoDelegate Is Nothing) Then
                Me.onBeginWS_GetVersionNoDelegate = AddressOf Me.OnBeginWS_GetVersionNo
            End If
            If (Me.onEndWS_GetVersionNoDelegate Is Nothing) Then
                Me.onEndWS_GetVersionNoDelegate = AddressOf Me.OnEndWS_GetVersionNo
            End If
            If (Me.onWS_GetVersionNoCompletedDelegate Is Nothing) Then
                Me.onWS_GetVersionNoCompletedDelegate = AddressOf Me.OnWS_GetVersionNoCompleted
            End If
            ' Nothing is passed in place of the argument array because the operation has no
            ' inputs, and the OnBegin adapter ignores that parameter.
            MyBase.InvokeAsync(Me.onBeginWS_GetVersionNoDelegate, Nothing, Me.onEndWS_GetVersionNoDelegate, Me.onWS_GetVersionNoCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function WS_SendMultipleNotification(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String) As String Implements WS_BMSSoap.WS_SendMultipleNotification
            ' Forwards eight values, including an Integer Badge, to the channel and returns the
            ' reply string.
            Return MyBase.Channel.WS_SendMultipleNotification(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId)
        End Function
        
        ''' <summary>
        ''' Begin half for the notification call. The eight inputs come first, then the callback and
        ''' state the pattern needs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_SendMultipleNotification(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_SendMultipleNotification
            Return MyBase.Channel.BeginWS_SendMultipleNotification(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply string of a call started by BeginWS_SendMultipleNotification, or
        ''' rethrows its fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_SendMultipleNotification(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_SendMultipleNotification
            Return MyBase.Channel.EndWS_SendMultipleNotification(result)
        End Function
        
        ''' <summary>
        ''' Rebuilds the eight notification arguments from the packed array by fixed index, with
        ''' positions 0 to 4 and 6 to 7 read as strings.
        ''' </summary>
        Private Function OnBeginWS_SendMultipleNotification(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim Title As String = CType(inValues(1),String)
            Dim Alert As String = CType(inValues(2),String)
            Dim Email As String = CType(inValues(3),String)
            Dim Vibrate As String = CType(inValues(4),String)
            ' Index 5 holds the boxed Integer Badge. CType unboxes it explicitly, as Option Strict
            ' On requires.
            Dim Badge As Integer = CType(inValues(5),Integer)
            Dim Tag As String = CType(inValues(6),String)
            ' KeyId is the last packed value at index 7. The call then goes through
            ' BeginWS_SendMultipleNotification with the callback and state that InvokeAsync
            ' supplied.
            Dim KeyId As String = CType(inValues(7),String)
            Return Me.BeginWS_SendMultipleNotification(CoId, Title, Alert, Email, Vibrate, Badge, Tag, KeyId, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
