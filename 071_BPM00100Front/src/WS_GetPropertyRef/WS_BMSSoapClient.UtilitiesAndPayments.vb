' Wraps a SOAP service contract in a WCF client, exposing remote operations in three styles: a
' blocking call through MyBase.Channel, a Begin/End pair, and an event-based XxxAsync method. In
' the event-based style, XxxAsync packs its arguments into an object array and passes it to
' ClientBase.InvokeAsync with three delegates. The OnBegin delegate unpacks the array by position
' and calls Begin. OnEnd calls End and wraps the return value in a one-element array.
' OnXxxCompleted turns the base-class event args into an operation-specific Completed event. The
' delegates are created on first use and reused by later calls on the same client, and the order
' of the array built in XxxAsync must match the indices read in OnBegin.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' InvokeAsync calls this begin delegate with the array built in WS_CreateCAREAsync. It
        ''' rebuilds the 17 typed arguments by position and starts the remote call through
        ''' BeginWS_CreateCARE. It hands callback and asyncState on unchanged so the base class can
        ''' later route completion to OnEndWS_CreateCARE.
        ''' </summary>
        Private Function OnBeginWS_CreateCARE(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Indices 0 to 16 must follow the order of the array literal in WS_CreateCAREAsync.
            ' Every element is a String, so swapping two entries there would not fail a cast here;
            ' the values would silently reach the service in the wrong parameters.
            Dim CompanyId As String = CType(inValues(0),String)
            Dim PropertyId As String = CType(inValues(1),String)
            Dim BuildingId As String = CType(inValues(2),String)
            Dim FloorId As String = CType(inValues(3),String)
            Dim UnitId As String = CType(inValues(4),String)
            Dim AUnitId As String = CType(inValues(5),String)
            Dim TenantId As String = CType(inValues(6),String)
            Dim CallerName As String = CType(inValues(7),String)
            Dim CallerCategory As String = CType(inValues(8),String)
            Dim Description As String = CType(inValues(9),String)
            Dim CalltypeId As String = CType(inValues(10),String)
            Dim Priority As String = CType(inValues(11),String)
            ' The three image values are plain strings at indices 12 to 14; an element that is
            ' Nothing converts to Nothing rather than throwing.
            Dim ImageFile As String = CType(inValues(12),String)
            Dim ImageFile2 As String = CType(inValues(13),String)
            Dim ImageFile3 As String = CType(inValues(14),String)
            Dim UserId As String = CType(inValues(15),String)
            Dim AssetCd As String = CType(inValues(16),String)
            ' The callback and asyncState come last, after the operation's own arguments, matching
            ' the Begin method's signature.
            Return Me.BeginWS_CreateCARE(CompanyId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, TenantId, CallerName, CallerCategory, Description, CalltypeId, Priority, ImageFile, ImageFile2, ImageFile3, UserId, AssetCd, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync runs this once the begin call has completed. EndWS_CreateCARE rethrows any
        ''' fault or communication error, which the base class then reports as e.Error instead of a
        ''' result.
        ''' </summary>
        Private Function OnEndWS_CreateCARE(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.StatusDTO() = Me.EndWS_CreateCARE(result)
            ' The single element becomes e.Results, which OnWS_CreateCARECompleted passes to the
            ' event args constructor. Changing the array's length or the element's position
            ' changes what a handler receives.
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' ClientBase uses this as the completion callback and posts it through the asynchronous
        ''' operation it created when the call started. In an application with a synchronization
        ''' context, such as a UI thread, the event is therefore raised on that context.
        ''' </summary>
        Private Sub OnWS_CreateCARECompleted(ByVal state As Object)
            ' WS_CreateCARECompletedEvent is the hidden backing field Visual Basic generates for
            ' the WS_CreateCARECompleted event. It is Nothing while no handler is attached, and
            ' the result, including any error, is then dropped without notice.
            If (Not (Me.WS_CreateCARECompletedEvent) Is Nothing) Then
                ' ClientBase passes its InvokeAsyncCompletedEventArgs as state. Under Option
                ' Strict, this explicit CType is required to reach Results, Error, Cancelled and
                ' UserState.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Error, Cancelled and UserState are copied through so a handler can test e.Error
                ' before reading the result, which is absent when the call failed.
                RaiseEvent WS_CreateCARECompleted(Me, New WS_CreateCARECompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This overload passes Nothing as user state, so a handler cannot use UserState to tell
        ''' overlapping WS_CreateCARE calls apart.
        ''' </summary>
        Public Overloads Sub WS_CreateCAREAsync(ByVal CompanyId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal TenantId As String, ByVal CallerName As String, ByVal CallerCategory As String, ByVal Description As String, ByVal CalltypeId As String, ByVal Priority As String, ByVal ImageFile As String, ByVal ImageFile2 As String, ByVal ImageFile3 As String, ByVal UserId As String, ByVal AssetCd As String)
            Me.WS_CreateCAREAsync(CompanyId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, TenantId, CallerName, CallerCategory, Description, CalltypeId, Priority, ImageFile, ImageFile2, ImageFile3, UserId, AssetCd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts WS_CreateCARE without blocking and returns at once. The outcome arrives later
        ''' through the WS_CreateCARECompleted event.
        ''' </summary>
        Public Overloads Sub WS_CreateCAREAsync(ByVal CompanyId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal TenantId As String, ByVal CallerName As String, ByVal CallerCategory As String, ByVal Description As String, ByVal CalltypeId As String, ByVal Priority As String, ByVal ImageFile As String, ByVal ImageFile2 As String, ByVal ImageFile3 As String, ByVal UserId As String, ByVal AssetCd As String, ByVal userState As Object)
            ' Each delegate is created only when its field is still Nothing. The first call on a
            ' client fills all three, and later calls reuse the same instances.
            If (Me.onBeginWS_CreateCAREDelegate Is Nothing) Then
                Me.onBeginWS_CreateCAREDelegate = AddressOf Me.OnBeginWS_CreateCARE
            End If
            If (Me.onEndWS_CreateCAREDelegate Is Nothing) Then
                Me.onEndWS_CreateCAREDelegate = AddressOf Me.OnEndWS_CreateCARE
            End If
            If (Me.onWS_CreateCARECompletedDelegate Is Nothing) Then
                Me.onWS_CreateCARECompletedDelegate = AddressOf Me.OnWS_CreateCARECompleted
            End If
            ' This array literal fixes the positional contract that OnBeginWS_CreateCARE reads
            ' back. userState travels separately and returns unchanged as e.UserState.
            MyBase.InvokeAsync(Me.onBeginWS_CreateCAREDelegate, New Object() {CompanyId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, TenantId, CallerName, CallerCategory, Description, CalltypeId, Priority, ImageFile, ImageFile2, ImageFile3, UserId, AssetCd}, Me.onEndWS_CreateCAREDelegate, Me.onWS_CreateCARECompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking form: it sends the request over MyBase.Channel and waits for the string reply
        ''' on the calling thread. Failures surface as exceptions thrown from this call.
        ''' </summary>
        Public Function WS_CreateUtility(ByVal CoId As String, ByVal PropId As String, ByVal BldId As String, ByVal FlrId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal ServId As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal AgreNo As String, ByVal UtySeqNo As String, ByVal UtyNo As String, ByVal StartDt As String, ByVal EndDt As String, ByVal UtyPrd As String, ByVal LWBPEnd As Decimal, ByVal WBPEnd As Decimal, ByVal BebanBersama As Decimal, ByVal ProcFl As String, ByVal InputTyp As String, ByVal ImgMeter1 As String, ByVal ImgMeter2 As String, ByVal ImgMeter3 As String, ByVal UsrId As String, ByVal Mode As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_CreateUtility
            ' Arguments go through in declaration order with no checks or conversion. The three
            ' Decimal values are sent as numbers, and every other value is sent as the string the
            ' caller supplied.
            Return MyBase.Channel.WS_CreateUtility(CoId, PropId, BldId, FlrId, UnitId, AUnitId, ServId, SeqNo, ServTpCd, InvPrd, DeptCd, TrTyp, StrTyp, AgreNo, UtySeqNo, UtyNo, StartDt, EndDt, UtyPrd, LWBPEnd, WBPEnd, BebanBersama, ProcFl, InputTyp, ImgMeter1, ImgMeter2, ImgMeter3, UsrId, Mode)
        End Function
        
        ''' <summary>
        ''' Begin half of the asynchronous pair. It returns an IAsyncResult at once, which must
        ''' later be passed to EndWS_CreateUtility on the same client to obtain the string reply.
        ''' The EditorBrowsable attribute marks it as advanced for editor tooling.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_CreateUtility(ByVal CoId As String, ByVal PropId As String, ByVal BldId As String, ByVal FlrId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal ServId As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal AgreNo As String, ByVal UtySeqNo As String, ByVal UtyNo As String, ByVal StartDt As String, ByVal EndDt As String, ByVal UtyPrd As String, ByVal LWBPEnd As Decimal, ByVal WBPEnd As Decimal, ByVal BebanBersama As Decimal, ByVal ProcFl As String, ByVal InputTyp As String, ByVal ImgMeter1 As String, ByVal ImgMeter2 As String, ByVal ImgMeter3 As String, ByVal UsrId As String, ByVal Mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_CreateUtility
            Return MyBase.Channel.BeginWS_CreateUtility(CoId, PropId, BldId, FlrId, UnitId, AUnitId, ServId, SeqNo, ServTpCd, InvPrd, DeptCd, TrTyp, StrTyp, AgreNo, UtySeqNo, UtyNo, StartDt, EndDt, UtyPrd, LWBPEnd, WBPEnd, BebanBersama, ProcFl, InputTyp, ImgMeter1, ImgMeter2, ImgMeter3, UsrId, Mode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginWS_CreateUtility, waiting if the reply has not arrived.
        ''' Exceptions from the remote call are thrown here, not at Begin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_CreateUtility(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_CreateUtility
            Return MyBase.Channel.EndWS_CreateUtility(result)
        End Function
        
        ''' <summary>
        ''' Begin delegate for WS_CreateUtilityAsync. It rebuilds 29 typed arguments from the object
        ''' array by index and starts the call through BeginWS_CreateUtility.
        ''' </summary>
        Private Function OnBeginWS_CreateUtility(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Indices 0 to 18 are strings and must follow the first nineteen entries of the array
            ' literal in WS_CreateUtilityAsync in the same order.
            Dim CoId As String = CType(inValues(0),String)
            Dim PropId As String = CType(inValues(1),String)
            Dim BldId As String = CType(inValues(2),String)
            Dim FlrId As String = CType(inValues(3),String)
            Dim UnitId As String = CType(inValues(4),String)
            Dim AUnitId As String = CType(inValues(5),String)
            Dim ServId As String = CType(inValues(6),String)
            Dim SeqNo As String = CType(inValues(7),String)
            Dim ServTpCd As String = CType(inValues(8),String)
            Dim InvPrd As String = CType(inValues(9),String)
            Dim DeptCd As String = CType(inValues(10),String)
            Dim TrTyp As String = CType(inValues(11),String)
            Dim StrTyp As String = CType(inValues(12),String)
            Dim AgreNo As String = CType(inValues(13),String)
            Dim UtySeqNo As String = CType(inValues(14),String)
            Dim UtyNo As String = CType(inValues(15),String)
            Dim StartDt As String = CType(inValues(16),String)
            Dim EndDt As String = CType(inValues(17),String)
            Dim UtyPrd As String = CType(inValues(18),String)
            ' Indices 19 to 21 hold Decimals boxed from the Async method's Decimal parameters, and
            ' CType unboxes them. If the array order shifts, a string could land in one of these
            ' slots and the conversion would then depend on that string's contents.
            Dim LWBPEnd As Decimal = CType(inValues(19),Decimal)
            Dim WBPEnd As Decimal = CType(inValues(20),Decimal)
            Dim BebanBersama As Decimal = CType(inValues(21),Decimal)
            ' The remaining indices, 22 to 28, are strings again. Mode at index 28 is the last
            ' operation argument and must stay last in both places.
            Dim ProcFl As String = CType(inValues(22),String)
            Dim InputTyp As String = CType(inValues(23),String)
            Dim ImgMeter1 As String = CType(inValues(24),String)
            Dim ImgMeter2 As String = CType(inValues(25),String)
            Dim ImgMeter3 As String = CType(inValues(26),String)
            Dim UsrId As String = CType(inValues(27),String)
            Dim Mode As String = CType(inValues(28),String)
            Return Me.BeginWS_CreateUtility(CoId, PropId, BldId, FlrId, UnitId, AUnitId, ServId, SeqNo, ServTpCd, InvPrd, DeptCd, TrTyp, StrTyp, AgreNo, UtySeqNo, UtyNo, StartDt, EndDt, UtyPrd, LWBPEnd, WBPEnd, BebanBersama, ProcFl, InputTyp, ImgMeter1, ImgMeter2, ImgMeter3, UsrId, Mode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the call with EndWS_CreateUtility and wraps the string reply as the single
        ''' element of Results.
        ''' </summary>
        Private Function OnEndWS_CreateUtility(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_CreateUtility(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_CreateUtilityCompleted only when a handler is attached; otherwise the reply or
        ''' error is discarded.
        ''' </summary>
        Private Sub OnWS_CreateUtilityCompleted(ByVal state As Object)
            If (Not (Me.WS_CreateUtilityCompletedEvent) Is Nothing) Then
                ' The cast exposes the base-class fields that are passed to the operation-specific
                ' event args.
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_CreateUtilityCompleted(Me, New WS_CreateUtilityCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing, so UserState in the event will be
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub WS_CreateUtilityAsync(ByVal CoId As String, ByVal PropId As String, ByVal BldId As String, ByVal FlrId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal ServId As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal AgreNo As String, ByVal UtySeqNo As String, ByVal UtyNo As String, ByVal StartDt As String, ByVal EndDt As String, ByVal UtyPrd As String, ByVal LWBPEnd As Decimal, ByVal WBPEnd As Decimal, ByVal BebanBersama As Decimal, ByVal ProcFl As String, ByVal InputTyp As String, ByVal ImgMeter1 As String, ByVal ImgMeter2 As String, ByVal ImgMeter3 As String, ByVal UsrId As String, ByVal Mode As String)
            Me.WS_CreateUtilityAsync(CoId, PropId, BldId, FlrId, UnitId, AUnitId, ServId, SeqNo, ServTpCd, InvPrd, DeptCd, TrTyp, StrTyp, AgreNo, UtySeqNo, UtyNo, StartDt, EndDt, UtyPrd, LWBPEnd, WBPEnd, BebanBersama, ProcFl, InputTyp, ImgMeter1, ImgMeter2, ImgMeter3, UsrId, Mode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based entry point for WS_CreateUtility. It returns immediately, and the string
        ''' reply arrives through WS_CreateUtilityCompleted.
        ''' </summary>
        Public Overloads Sub WS_CreateUtilityAsync(ByVal CoId As String, ByVal PropId As String, ByVal BldId As String, ByVal FlrId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal ServId As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal AgreNo As String, ByVal UtySeqNo As String, ByVal UtyNo As String, ByVal StartDt As String, ByVal EndDt As String, ByVal UtyPrd As String, ByVal LWBPEnd As Decimal, ByVal WBPEnd As Decimal, ByVal BebanBersama As Decimal, ByVal ProcFl As String, ByVal InputTyp As String, ByVal ImgMeter1 As String, ByVal ImgMeter2 As String, ByVal ImgMeter3 As String, ByVal UsrId As String, ByVal Mode As String, ByVal userState As Object)
            ' The delegates are cached per client, as in WS_CreateCAREAsync, so repeated calls do
            ' not allocate new ones.
            If (Me.onBeginWS_CreateUtilityDelegate Is Nothing) Then
                Me.onBeginWS_CreateUtilityDelegate = AddressOf Me.OnBeginWS_CreateUtility
            End If
            If (Me.onEndWS_CreateUtilityDelegate Is Nothing) Then
                Me.onEndWS_CreateUtilityDelegate = AddressOf Me.OnEndWS_CreateUtility
            End If
            If (Me.onWS_CreateUtilityCompletedDelegate Is Nothing) Then
                Me.onWS_CreateUtilityCompletedDelegate = AddressOf Me.OnWS_CreateUtilityCompleted
            End If
            ' The positions in this array, including the three Decimals at 19 to 21, must match
            ' the indices OnBeginWS_CreateUtility reads.
            MyBase.InvokeAsync(Me.onBeginWS_CreateUtilityDelegate, New Object() {CoId, PropId, BldId, FlrId, UnitId, AUnitId, ServId, SeqNo, ServTpCd, InvPrd, DeptCd, TrTyp, StrTyp, AgreNo, UtySeqNo, UtyNo, StartDt, EndDt, UtyPrd, LWBPEnd, WBPEnd, BebanBersama, ProcFl, InputTyp, ImgMeter1, ImgMeter2, ImgMeter3, UsrId, Mode}, Me.onEndWS_CreateUtilityDelegate, Me.onWS_CreateUtilityCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call that returns the service's array of UtilityCustDTO records. The twelve
        ''' string arguments go through unchanged.
        ''' </summary>
        Public Function WS_GetUtilityCustomer(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal UtyTyp As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal UserId As String, ByVal Mode As String) As BPM00100Front.WS_GetPropertyRef.UtilityCustDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetUtilityCustomer
            Return MyBase.Channel.WS_GetUtilityCustomer(CoId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, UtyTyp, SeqNo, ServTpCd, InvPrd, UserId, Mode)
        End Function
        
        ''' <summary>
        ''' Begin half for WS_GetUtilityCustomer. Pair each IAsyncResult with exactly one
        ''' EndWS_GetUtilityCustomer call on this client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetUtilityCustomer(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal UtyTyp As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal UserId As String, ByVal Mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetUtilityCustomer
            Return MyBase.Channel.BeginWS_GetUtilityCustomer(CoId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, UtyTyp, SeqNo, ServTpCd, InvPrd, UserId, Mode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the UtilityCustDTO array for the matching Begin call, waiting if necessary and
        ''' rethrowing any remote failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetUtilityCustomer(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.UtilityCustDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetUtilityCustomer
            Return MyBase.Channel.EndWS_GetUtilityCustomer(result)
        End Function
        
        ''' <summary>
        ''' Begin delegate for WS_GetUtilityCustomerAsync. It reads twelve strings at indices 0 to
        ''' 11 in the order of the array built there, then starts the call.
        ''' </summary>
        Private Function OnBeginWS_GetUtilityCustomer(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim PropertyId As String = CType(inValues(1),String)
            Dim BuildingId As String = CType(inValues(2),String)
            Dim FloorId As String = CType(inValues(3),String)
            Dim UnitId As String = CType(inValues(4),String)
            Dim AUnitId As String = CType(inValues(5),String)
            Dim UtyTyp As String = CType(inValues(6),String)
            Dim SeqNo As String = CType(inValues(7),String)
            Dim ServTpCd As String = CType(inValues(8),String)
            Dim InvPrd As String = CType(inValues(9),String)
            Dim UserId As String = CType(inValues(10),String)
            ' Mode is the last operation argument at index 11; callback and asyncState follow it
            ' in the Begin call.
            Dim Mode As String = CType(inValues(11),String)
            Return Me.BeginWS_GetUtilityCustomer(CoId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, UtyTyp, SeqNo, ServTpCd, InvPrd, UserId, Mode, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the UtilityCustDTO array as Results(0), which becomes the event's result.
        ''' </summary>
        Private Function OnEndWS_GetUtilityCustomer(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.UtilityCustDTO() = Me.EndWS_GetUtilityCustomer(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback for WS_GetUtilityCustomerAsync. Without a subscribed handler nothing
        ''' is raised and the result is lost.
        ''' </summary>
        Private Sub OnWS_GetUtilityCustomerCompleted(ByVal state As Object)
            If (Not (Me.WS_GetUtilityCustomerCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' UserState returns whatever object the caller passed to the second Async
                ' overload.
                RaiseEvent WS_GetUtilityCustomerCompleted(Me, New WS_GetUtilityCustomerCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub WS_GetUtilityCustomerAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal UtyTyp As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal UserId As String, ByVal Mode As String)
            Me.WS_GetUtilityCustomerAsync(CoId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, UtyTyp, SeqNo, ServTpCd, InvPrd, UserId, Mode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts WS_GetUtilityCustomer without blocking. The returned array is delivered through
        ''' the WS_GetUtilityCustomerCompleted event.
        ''' </summary>
        Public Overloads Sub WS_GetUtilityCustomerAsync(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal UtyTyp As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal UserId As String, ByVal Mode As String, ByVal userState As Object)
            If (Me.onBeginWS_GetUtilityCustomerDelegate Is Nothing) Then
                Me.onBeginWS_GetUtilityCustomerDelegate = AddressOf Me.OnBeginWS_GetUtilityCustomer
            End If
            If (Me.onEndWS_GetUtilityCustomerDelegate Is Nothing) Then
                Me.onEndWS_GetUtilityCustomerDelegate = AddressOf Me.OnEndWS_GetUtilityCustomer
            End If
            If (Me.onWS_GetUtilityCustomerCompletedDelegate Is Nothing) Then
                Me.onWS_GetUtilityCustomerCompletedDelegate = AddressOf Me.OnWS_GetUtilityCustomerCompleted
            End If
            ' The array order here is the contract read back by index in
            ' OnBeginWS_GetUtilityCustomer.
            MyBase.InvokeAsync(Me.onBeginWS_GetUtilityCustomerDelegate, New Object() {CoId, PropertyId, BuildingId, FloorId, UnitId, AUnitId, UtyTyp, SeqNo, ServTpCd, InvPrd, UserId, Mode}, Me.onEndWS_GetUtilityCustomerDelegate, Me.onWS_GetUtilityCustomerCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call taking three strings and returning the service's string reply.
        ''' </summary>
        Public Function WS_CloseGuest(ByVal CompanyId As String, ByVal MessageNo As String, ByVal UserId As String) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_CloseGuest
            Return MyBase.Channel.WS_CloseGuest(CompanyId, MessageNo, UserId)
        End Function
        
        ''' <summary>
        ''' Begin half for WS_CloseGuest. The IAsyncResult must go to EndWS_CloseGuest on the same
        ''' client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_CloseGuest(ByVal CompanyId As String, ByVal MessageNo As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_CloseGuest
            Return MyBase.Channel.BeginWS_CloseGuest(CompanyId, MessageNo, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes WS_CloseGuest, returning the string reply or throwing the remote call's
        ''' exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_CloseGuest(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_CloseGuest
            Return MyBase.Channel.EndWS_CloseGuest(result)
        End Function
        
        ''' <summary>
        ''' Reads CompanyId, MessageNo and UserId from indices 0, 1 and 2, matching the array in
        ''' WS_CloseGuestAsync.
        ''' </summary>
        Private Function OnBeginWS_CloseGuest(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim MessageNo As String = CType(inValues(1),String)
            Dim UserId As String = CType(inValues(2),String)
            Return Me.BeginWS_CloseGuest(CompanyId, MessageNo, UserId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the string reply as the single element of Results.
        ''' </summary>
        Private Function OnEndWS_CloseGuest(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_CloseGuest(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_CloseGuestCompleted only if a handler is attached.
        ''' </summary>
        Private Sub OnWS_CloseGuestCompleted(ByVal state As Object)
            If (Not (Me.WS_CloseGuestCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_CloseGuestCompleted(Me, New WS_CloseGuestCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing.
        ''' </summary>
        Public Overloads Sub WS_CloseGuestAsync(ByVal CompanyId As String, ByVal MessageNo As String, ByVal UserId As String)
            Me.WS_CloseGuestAsync(CompanyId, MessageNo, UserId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based WS_CloseGuest. It returns at once and reports through
        ''' WS_CloseGuestCompleted.
        ''' </summary>
        Public Overloads Sub WS_CloseGuestAsync(ByVal CompanyId As String, ByVal MessageNo As String, ByVal UserId As String, ByVal userState As Object)
            If (Me.onBeginWS_CloseGuestDelegate Is Nothing) Then
                Me.onBeginWS_CloseGuestDelegate = AddressOf Me.OnBeginWS_CloseGuest
            End If
            If (Me.onEndWS_CloseGuestDelegate Is Nothing) Then
                Me.onEndWS_CloseGuestDelegate = AddressOf Me.OnEndWS_CloseGuest
            End If
            If (Me.onWS_CloseGuestCompletedDelegate Is Nothing) Then
                Me.onWS_CloseGuestCompletedDelegate = AddressOf Me.OnWS_CloseGuestCompleted
            End If
            ' Three elements, in the order OnBeginWS_CloseGuest reads them.
            MyBase.InvokeAsync(Me.onBeginWS_CloseGuestDelegate, New Object() {CompanyId, MessageNo, UserId}, Me.onEndWS_CloseGuestDelegate, Me.onWS_CloseGuestCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call returning the service's PaymentDTO array for the given company and tenant
        ''' strings.
        ''' </summary>
        Public Function WS_GetPayment(ByVal CompanyId As String, ByVal TenantId As String) As BPM00100Front.WS_GetPropertyRef.PaymentDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_GetPayment
            Return MyBase.Channel.WS_GetPayment(CompanyId, TenantId)
        End Function
        
        ''' <summary>
        ''' Begin half for WS_GetPayment. Complete it with EndWS_GetPayment on the same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetPayment(ByVal CompanyId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_GetPayment
            Return MyBase.Channel.BeginWS_GetPayment(CompanyId, TenantId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the PaymentDTO array for the matching Begin call and rethrows any remote
        ''' failure.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetPayment(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.PaymentDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_GetPayment
            Return MyBase.Channel.EndWS_GetPayment(result)
        End Function
        
        ''' <summary>
        ''' CompanyId is index 0 and TenantId index 1. Reversing them in WS_GetPaymentAsync would
        ''' not fail here, because both are strings.
        ''' </summary>
        Private Function OnBeginWS_GetPayment(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim TenantId As String = CType(inValues(1),String)
            Return Me.BeginWS_GetPayment(CompanyId, TenantId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the PaymentDTO array as Results(0) for the completed event.
        ''' </summary>
        Private Function OnEndWS_GetPayment(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.PaymentDTO() = Me.EndWS_GetPayment(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises WS_GetPaymentCompleted only when a handler is attached, so without one an error
        ''' goes unseen.
        ''' </summary>
        Private Sub OnWS_GetPaymentCompleted(ByVal state As Object)
            If (Not (Me.WS_GetPaymentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetPaymentCompleted(Me, New WS_GetPaymentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload without user state; it forwards Nothing.
        ''' </summary>
        Public Overloads Sub WS_GetPaymentAsync(ByVal CompanyId As String, ByVal TenantId As String)
            Me.WS_GetPaymentAsync(CompanyId, TenantId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based WS_GetPayment. It returns immediately, and the array arrives through
        ''' WS_GetPaymentCompleted.
        ''' </summary>
        Public Overloads Sub WS_GetPaymentAsync(ByVal CompanyId As String, ByVal TenantId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetPaymentDelegate Is Nothing) Then
                Me.onBeginWS_GetPaymentDelegate = AddressOf Me.OnBeginWS_GetPayment
            End If
            If (Me.onEndWS_GetPaymentDelegate Is Nothing) Then
                Me.onEndWS_GetPaymentDelegate = AddressOf Me.OnEndWS_GetPayment
            End If
            If (Me.onWS_GetPaymentCompletedDelegate Is Nothing) Then
                Me.onWS_GetPaymentCompletedDelegate = AddressOf Me.OnWS_GetPaymentCompleted
            End If
            ' Two-element array whose order must match OnBeginWS_GetPayment.
            MyBase.InvokeAsync(Me.onBeginWS_GetPaymentDelegate, New Object() {CompanyId, TenantId}, Me.onEndWS_GetPaymentDelegate, Me.onWS_GetPaymentCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call returning a StatusDTO array. Amount and RemainingAmount are strings, so
        ''' this client neither parses nor formats them; their number format is settled between the
        ''' caller and the service.
        ''' </summary>
        Public Function WS_Payment(ByVal PayFlag As String, ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal Amount As String, ByVal RemainingAmount As String, ByVal Transidmerchant As String, ByVal UserId As String, ByVal EmailId As String) As BPM00100Front.WS_GetPropertyRef.StatusDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.WS_Payment
            ' All eleven strings are sent in declaration order, with PayFlag first.
            Return MyBase.Channel.WS_Payment(PayFlag, CompanyId, DeptCd, TrTyp, StrTyp, Refno, Amount, RemainingAmount, Transidmerchant, UserId, EmailId)
        End Function
        
        ''' <summary>
        ''' Begin half for WS_Payment. The IAsyncResult must be completed with EndWS_Payment on the
        ''' same client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_Payment(ByVal PayFlag As String, ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal Amount As String, ByVal RemainingAmount As String, ByVal Transidmerchant As String, ByVal UserId As String, ByVal EmailId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginWS_Payment
            Return MyBase.Channel.BeginWS_Payment(PayFlag, CompanyId, DeptCd, TrTyp, StrTyp, Refno, Amount, RemainingAmount, Transidmerchant, UserId, EmailId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the StatusDTO array for the matching Begin call, waiting if it has not finished.
        ''' Remote faults and communication errors are thrown from here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_Payment(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.StatusDTO() Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndWS_Payment
            Return MyBase.Channel.EndWS_Payment(result)
        End Function
        
    End Class
    
End Namespace
