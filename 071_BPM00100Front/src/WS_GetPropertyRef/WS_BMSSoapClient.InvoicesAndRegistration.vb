' Wraps the service contract's Begin/End operation pairs so callers can choose a blocking call,
' the raw Begin/End pair, or an event-based Async/Completed pattern. Each XAsync method packs its
' arguments into an Object array and passes three cached delegates to ClientBase.InvokeAsync.
' InvokeAsync calls the OnBegin delegate, which unpacks the array by index and calls the matching
' Begin method on the channel. When the call finishes, the OnEnd delegate calls End and boxes the
' result into a one-element array, and the OnCompleted delegate turns that into operation-specific
' event args and raises the Completed event. The blocking and Begin/End members forward straight
' to MyBase.Channel.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' Begin step handed to InvokeAsync. The indices must match the packing order in
        ''' WS_GetInvoiceAsync: CompanyId, TenantId, Outstanding. Every value is a String, so
        ''' swapping the order on one side still compiles and runs but sends the wrong field, for
        ''' example the tenant id as the company id. A Nothing element converts to a Nothing string
        ''' rather than failing.
        ''' </summary>
        Private Function OnBeginWS_GetInvoice(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim TenantId As String = CType(inValues(1),String)
            Dim Outstanding As String = CType(inValues(2),String)
            Return Me.BeginWS_GetInvoice(CompanyId, TenantId, Outstanding, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End step handed to InvokeAsync. EndWS_GetInvoice completes the call and rethrows any
        ''' fault from the service. InvokeAsync captures that exception and reports it as e.Error
        ''' instead of letting it reach the caller. On success the invoice array is boxed as the
        ''' only element of an Object array, which InvokeAsync passes on as e.Results, so the result
        ''' sits at index 0.
        ''' </summary>
        Private Function OnEndWS_GetInvoice(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.InvoiceDTO() = Me.EndWS_GetInvoice(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Completion callback. The state argument is the InvokeAsyncCompletedEventArgs that
        ''' InvokeAsync builds, so the cast holds only for calls started through InvokeAsync.
        ''' </summary>
        Private Sub OnWS_GetInvoiceCompleted(ByVal state As Object)
            ' WS_GetInvoiceCompletedEvent is the hidden backing field Visual Basic generates for
            ' the WS_GetInvoiceCompleted event. When no handler is attached, both the result and
            ' any error are dropped without notice.
            If (Not (Me.WS_GetInvoiceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged. Handlers therefore
                ' see a failure in Error rather than as a thrown exception. The userState given to
                ' WS_GetInvoiceAsync comes back here, which lets overlapping calls be told apart.
                RaiseEvent WS_GetInvoiceCompleted(Me, New WS_GetInvoiceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState, so a handler cannot tell concurrent invoice calls apart by
        ''' their state.
        ''' </summary>
        Public Overloads Sub WS_GetInvoiceAsync(ByVal CompanyId As String, ByVal TenantId As String, ByVal Outstanding As String)
            Me.WS_GetInvoiceAsync(CompanyId, TenantId, Outstanding, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the begin step has run. The outcome arrives only through the
        ''' WS_GetInvoiceCompleted event. The completion is posted through the synchronization
        ''' context current at this call, so a call from a UI thread raises the event back on that
        ''' thread.
        ''' </summary>
        Public Overloads Sub WS_GetInvoiceAsync(ByVal CompanyId As String, ByVal TenantId As String, ByVal Outstanding As String, ByVal userState As Object)
            ' The three delegates are created on first use and kept in instance fields for later
            ' calls. If two threads reach this check at once, both may assign; each delegate
            ' targets the same method, so either value works.
            If (Me.onBeginWS_GetInvoiceDelegate Is Nothing) Then
                Me.onBeginWS_GetInvoiceDelegate = AddressOf Me.OnBeginWS_GetInvoice
            End If
            If (Me.onEndWS_GetInvoiceDelegate Is Nothing) Then
                Me.onEndWS_GetInvoiceDelegate = AddressOf Me.OnEndWS_GetInvoice
            End If
            If (Me.onWS_GetInvoiceCompletedDelegate Is Nothing) Then
                Me.onWS_GetInvoiceCompletedDelegate = AddressOf Me.OnWS_GetInvoiceCompleted
            End If
            ' The array order CompanyId, TenantId, Outstanding is the contract that
            ' OnBeginWS_GetInvoice reads by position.
            MyBase.InvokeAsync(Me.onBeginWS_GetInvoiceDelegate, New Object() {CompanyId, TenantId, Outstanding}, Me.onEndWS_GetInvoiceDelegate, Me.onWS_GetInvoiceCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call. The calling thread waits on the channel until the service replies or the
        ''' binding's timeout expires. Faults surface here as exceptions, unlike in the Async
        ''' variant.
        ''' </summary>
        Public Function WS_GetPaymentGateway(ByVal CoId As String) As BPM00100Front.WS_GetPropertyRef.PaymentGatewayDTO() Implements WS_BMSSoap.WS_GetPaymentGateway
            Return MyBase.Channel.WS_GetPaymentGateway(CoId)
        End Function
        
        ''' <summary>
        ''' Hidden from default IntelliSense listings. A caller that uses it must later pass the
        ''' returned IAsyncResult to EndWS_GetPaymentGateway to get the result or the fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetPaymentGateway(ByVal CoId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetPaymentGateway
            Return MyBase.Channel.BeginWS_GetPaymentGateway(CoId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetPaymentGateway(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.PaymentGatewayDTO() Implements WS_BMSSoap.EndWS_GetPaymentGateway
            Return MyBase.Channel.EndWS_GetPaymentGateway(result)
        End Function
        
        ''' <summary>
        ''' Only one argument travels through the array, so inValues(0) must be the CoId packed by
        ''' WS_GetPaymentGatewayAsync.
        ''' </summary>
        Private Function OnBeginWS_GetPaymentGateway(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Return Me.BeginWS_GetPaymentGateway(CoId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Uses the same boxing as the invoice end step, so the gateway array becomes e.Results(0)
        ''' for the completed event.
        ''' </summary>
        Private Function OnEndWS_GetPaymentGateway(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.PaymentGatewayDTO() = Me.EndWS_GetPaymentGateway(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_GetPaymentGatewayCompleted(ByVal state As Object)
            ' With no handler attached, the gateway result is discarded.
            If (Not (Me.WS_GetPaymentGatewayCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                ' Forwards the completion fields unchanged, so a failed lookup shows up in Error
                ' with no result to read.
                RaiseEvent WS_GetPaymentGatewayCompleted(Me, New WS_GetPaymentGatewayCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub WS_GetPaymentGatewayAsync(ByVal CoId As String)
            Me.WS_GetPaymentGatewayAsync(CoId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Prepares the delegates for the begin, end and completion steps on first use, then starts
        ''' the call without blocking.
        ''' </summary>
        Public Overloads Sub WS_GetPaymentGatewayAsync(ByVal CoId As String, ByVal userState As Object)
            If (Me.onBeginWS_GetPaymentGatewayDelegate Is Nothing) Then
                Me.onBeginWS_GetPaymentGatewayDelegate = AddressOf Me.OnBeginWS_GetPaymentGateway
            End If
            If (Me.onEndWS_GetPaymentGatewayDelegate Is Nothing) Then
                Me.onEndWS_GetPaymentGatewayDelegate = AddressOf Me.OnEndWS_GetPaymentGateway
            End If
            If (Me.onWS_GetPaymentGatewayCompletedDelegate Is Nothing) Then
                Me.onWS_GetPaymentGatewayCompletedDelegate = AddressOf Me.OnWS_GetPaymentGatewayCompleted
            End If
            ' The single-element array must keep CoId at position 0 for
            ' OnBeginWS_GetPaymentGateway.
            MyBase.InvokeAsync(Me.onBeginWS_GetPaymentGatewayDelegate, New Object() {CoId}, Me.onEndWS_GetPaymentGatewayDelegate, Me.onWS_GetPaymentGatewayCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call with the company, department code and invoice group reference, sent to the
        ''' channel in this order.
        ''' </summary>
        Public Function WS_GetInvoiceDetail(ByVal CompanyId As String, ByVal DeptCd As String, ByVal InvGrpRefNo As String) As BPM00100Front.WS_GetPropertyRef.InvoiceDetailDTO() Implements WS_BMSSoap.WS_GetInvoiceDetail
            Return MyBase.Channel.WS_GetInvoiceDetail(CompanyId, DeptCd, InvGrpRefNo)
        End Function
        
        ''' <summary>
        ''' Hidden from default IntelliSense listings. The IAsyncResult it returns must be passed to
        ''' EndWS_GetInvoiceDetail to finish the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetInvoiceDetail(ByVal CompanyId As String, ByVal DeptCd As String, ByVal InvGrpRefNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetInvoiceDetail
            Return MyBase.Channel.BeginWS_GetInvoiceDetail(CompanyId, DeptCd, InvGrpRefNo, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetInvoiceDetail(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.InvoiceDetailDTO() Implements WS_BMSSoap.EndWS_GetInvoiceDetail
            Return MyBase.Channel.EndWS_GetInvoiceDetail(result)
        End Function
        
        ''' <summary>
        ''' Reads CompanyId, DeptCd and InvGrpRefNo from indices 0 to 2, matching
        ''' WS_GetInvoiceDetailAsync. An array with fewer than three elements would throw
        ''' IndexOutOfRangeException before the service is contacted.
        ''' </summary>
        Private Function OnBeginWS_GetInvoiceDetail(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim DeptCd As String = CType(inValues(1),String)
            Dim InvGrpRefNo As String = CType(inValues(2),String)
            Return Me.BeginWS_GetInvoiceDetail(CompanyId, DeptCd, InvGrpRefNo, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the detail array as e.Results(0). Any fault thrown by End is reported through
        ''' e.Error.
        ''' </summary>
        Private Function OnEndWS_GetInvoiceDetail(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.InvoiceDetailDTO() = Me.EndWS_GetInvoiceDetail(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_GetInvoiceDetailCompleted(ByVal state As Object)
            ' Raises the event only if the generated backing field holds a handler; otherwise the
            ' detail result is dropped.
            If (Not (Me.WS_GetInvoiceDetailCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetInvoiceDetailCompleted(Me, New WS_GetInvoiceDetailCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub WS_GetInvoiceDetailAsync(ByVal CompanyId As String, ByVal DeptCd As String, ByVal InvGrpRefNo As String)
            Me.WS_GetInvoiceDetailAsync(CompanyId, DeptCd, InvGrpRefNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses cached delegates after the first call, then starts the call without blocking.
        ''' </summary>
        Public Overloads Sub WS_GetInvoiceDetailAsync(ByVal CompanyId As String, ByVal DeptCd As String, ByVal InvGrpRefNo As String, ByVal userState As Object)
            If (Me.onBeginWS_GetInvoiceDetailDelegate Is Nothing) Then
                Me.onBeginWS_GetInvoiceDetailDelegate = AddressOf Me.OnBeginWS_GetInvoiceDetail
            End If
            If (Me.onEndWS_GetInvoiceDetailDelegate Is Nothing) Then
                Me.onEndWS_GetInvoiceDetailDelegate = AddressOf Me.OnEndWS_GetInvoiceDetail
            End If
            If (Me.onWS_GetInvoiceDetailCompletedDelegate Is Nothing) Then
                Me.onWS_GetInvoiceDetailCompletedDelegate = AddressOf Me.OnWS_GetInvoiceDetailCompleted
            End If
            ' The order CompanyId, DeptCd, InvGrpRefNo here must stay in step with the indices in
            ' OnBeginWS_GetInvoiceDetail.
            MyBase.InvokeAsync(Me.onBeginWS_GetInvoiceDetailDelegate, New Object() {CompanyId, DeptCd, InvGrpRefNo}, Me.onEndWS_GetInvoiceDetailDelegate, Me.onWS_GetInvoiceDetailCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' WS_GetAllocation and WS_GetAddition take the same five strings in the same order. The
        ''' same argument set therefore works for both, and only the returned DTO type differs.
        ''' </summary>
        Public Function WS_GetAllocation(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String) As BPM00100Front.WS_GetPropertyRef.AllocDTO() Implements WS_BMSSoap.WS_GetAllocation
            Return MyBase.Channel.WS_GetAllocation(CompanyId, DeptCd, TrTyp, StrTyp, RefNo)
        End Function
        
        ''' <summary>
        ''' Hidden from default IntelliSense listings. Pair it with EndWS_GetAllocation using the
        ''' IAsyncResult it returns.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetAllocation(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetAllocation
            Return MyBase.Channel.BeginWS_GetAllocation(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetAllocation(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.AllocDTO() Implements WS_BMSSoap.EndWS_GetAllocation
            Return MyBase.Channel.EndWS_GetAllocation(result)
        End Function
        
        ''' <summary>
        ''' Reads five values by position. For WS_GetAllocationAsync("C1", "D1", "T", "S", "R9") the
        ''' array is {"C1","D1","T","S","R9"}, so TrTyp is "T" from index 2 and RefNo is "R9" from
        ''' index 4.
        ''' </summary>
        Private Function OnBeginWS_GetAllocation(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim DeptCd As String = CType(inValues(1),String)
            Dim TrTyp As String = CType(inValues(2),String)
            Dim StrTyp As String = CType(inValues(3),String)
            Dim RefNo As String = CType(inValues(4),String)
            Return Me.BeginWS_GetAllocation(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the allocation array into e.Results(0) for the completed event.
        ''' </summary>
        Private Function OnEndWS_GetAllocation(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.AllocDTO() = Me.EndWS_GetAllocation(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_GetAllocationCompleted(ByVal state As Object)
            ' Without a subscriber to WS_GetAllocationCompleted, the allocation result is
            ' discarded.
            If (Not (Me.WS_GetAllocationCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetAllocationCompleted(Me, New WS_GetAllocationCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub WS_GetAllocationAsync(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String)
            Me.WS_GetAllocationAsync(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy delegate setup as the other Async methods, then hands control to
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub WS_GetAllocationAsync(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal userState As Object)
            If (Me.onBeginWS_GetAllocationDelegate Is Nothing) Then
                Me.onBeginWS_GetAllocationDelegate = AddressOf Me.OnBeginWS_GetAllocation
            End If
            If (Me.onEndWS_GetAllocationDelegate Is Nothing) Then
                Me.onEndWS_GetAllocationDelegate = AddressOf Me.OnEndWS_GetAllocation
            End If
            If (Me.onWS_GetAllocationCompletedDelegate Is Nothing) Then
                Me.onWS_GetAllocationCompletedDelegate = AddressOf Me.OnWS_GetAllocationCompleted
            End If
            ' The five-element array must keep the order that OnBeginWS_GetAllocation reads.
            MyBase.InvokeAsync(Me.onBeginWS_GetAllocationDelegate, New Object() {CompanyId, DeptCd, TrTyp, StrTyp, RefNo}, Me.onEndWS_GetAllocationDelegate, Me.onWS_GetAllocationCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Blocking call with the same five-string shape as WS_GetAllocation, returning AdditionDTO
        ''' items instead.
        ''' </summary>
        Public Function WS_GetAddition(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String) As BPM00100Front.WS_GetPropertyRef.AdditionDTO() Implements WS_BMSSoap.WS_GetAddition
            Return MyBase.Channel.WS_GetAddition(CompanyId, DeptCd, TrTyp, StrTyp, RefNo)
        End Function
        
        ''' <summary>
        ''' Hidden from default IntelliSense listings. Pair it with EndWS_GetAddition.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetAddition(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetAddition
            Return MyBase.Channel.BeginWS_GetAddition(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetAddition(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.AdditionDTO() Implements WS_BMSSoap.EndWS_GetAddition
            Return MyBase.Channel.EndWS_GetAddition(result)
        End Function
        
        ''' <summary>
        ''' Same index layout as OnBeginWS_GetAllocation, indices 0 to 4. A change to one layout is
        ''' not picked up by the other.
        ''' </summary>
        Private Function OnBeginWS_GetAddition(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim DeptCd As String = CType(inValues(1),String)
            Dim TrTyp As String = CType(inValues(2),String)
            Dim StrTyp As String = CType(inValues(3),String)
            Dim RefNo As String = CType(inValues(4),String)
            Return Me.BeginWS_GetAddition(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the addition array into e.Results(0).
        ''' </summary>
        Private Function OnEndWS_GetAddition(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.AdditionDTO() = Me.EndWS_GetAddition(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_GetAdditionCompleted(ByVal state As Object)
            ' A missing handler means the addition result and any error are lost.
            If (Not (Me.WS_GetAdditionCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetAdditionCompleted(Me, New WS_GetAdditionCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub WS_GetAdditionAsync(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String)
            Me.WS_GetAdditionAsync(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the addition lookup without blocking. The result arrives through
        ''' WS_GetAdditionCompleted.
        ''' </summary>
        Public Overloads Sub WS_GetAdditionAsync(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal userState As Object)
            If (Me.onBeginWS_GetAdditionDelegate Is Nothing) Then
                Me.onBeginWS_GetAdditionDelegate = AddressOf Me.OnBeginWS_GetAddition
            End If
            If (Me.onEndWS_GetAdditionDelegate Is Nothing) Then
                Me.onEndWS_GetAdditionDelegate = AddressOf Me.OnEndWS_GetAddition
            End If
            If (Me.onWS_GetAdditionCompletedDelegate Is Nothing) Then
                Me.onWS_GetAdditionCompletedDelegate = AddressOf Me.OnWS_GetAdditionCompleted
            End If
            ' Packs the five strings in the order OnBeginWS_GetAddition unpacks them.
            MyBase.InvokeAsync(Me.onBeginWS_GetAdditionDelegate, New Object() {CompanyId, DeptCd, TrTyp, StrTyp, RefNo}, Me.onEndWS_GetAdditionDelegate, Me.onWS_GetAdditionCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Adds a sixth string, Type, after the five strings shared with WS_GetAllocation. Type is
        ''' the last parameter on every path, so it sits at index 5 in the async array.
        ''' </summary>
        Public Function WS_GetAddDed(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal Type As String) As BPM00100Front.WS_GetPropertyRef.AddDedDTO() Implements WS_BMSSoap.WS_GetAddDed
            Return MyBase.Channel.WS_GetAddDed(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, Type)
        End Function
        
        ''' <summary>
        ''' Hidden from default IntelliSense listings. Pair it with EndWS_GetAddDed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_GetAddDed(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_GetAddDed
            Return MyBase.Channel.BeginWS_GetAddDed(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, Type, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_GetAddDed(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.AddDedDTO() Implements WS_BMSSoap.EndWS_GetAddDed
            Return MyBase.Channel.EndWS_GetAddDed(result)
        End Function
        
        ''' <summary>
        ''' Reads six strings by position, with Type at index 5. Dropping Type from the packing in
        ''' WS_GetAddDedAsync would make inValues(5) throw IndexOutOfRangeException.
        ''' </summary>
        Private Function OnBeginWS_GetAddDed(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CompanyId As String = CType(inValues(0),String)
            Dim DeptCd As String = CType(inValues(1),String)
            Dim TrTyp As String = CType(inValues(2),String)
            Dim StrTyp As String = CType(inValues(3),String)
            Dim RefNo As String = CType(inValues(4),String)
            Dim Type As String = CType(inValues(5),String)
            Return Me.BeginWS_GetAddDed(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, Type, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Boxes the AddDedDTO array into e.Results(0).
        ''' </summary>
        Private Function OnEndWS_GetAddDed(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As BPM00100Front.WS_GetPropertyRef.AddDedDTO() = Me.EndWS_GetAddDed(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_GetAddDedCompleted(ByVal state As Object)
            ' Raises WS_GetAddDedCompleted only when a handler is attached.
            If (Not (Me.WS_GetAddDedCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_GetAddDedCompleted(Me, New WS_GetAddDedCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub WS_GetAddDedAsync(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal Type As String)
            Me.WS_GetAddDedAsync(CompanyId, DeptCd, TrTyp, StrTyp, RefNo, Type, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy delegate setup as the other Async methods, then starts the call
        ''' without blocking.
        ''' </summary>
        Public Overloads Sub WS_GetAddDedAsync(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal Type As String, ByVal userState As Object)
            If (Me.onBeginWS_GetAddDedDelegate Is Nothing) Then
                Me.onBeginWS_GetAddDedDelegate = AddressOf Me.OnBeginWS_GetAddDed
            End If
            If (Me.onEndWS_GetAddDedDelegate Is Nothing) Then
                Me.onEndWS_GetAddDedDelegate = AddressOf Me.OnEndWS_GetAddDed
            End If
            If (Me.onWS_GetAddDedCompletedDelegate Is Nothing) Then
                Me.onWS_GetAddDedCompletedDelegate = AddressOf Me.OnWS_GetAddDedCompleted
            End If
            ' The six-element array order must match the indices in OnBeginWS_GetAddDed.
            MyBase.InvokeAsync(Me.onBeginWS_GetAddDedDelegate, New Object() {CompanyId, DeptCd, TrTyp, StrTyp, RefNo, Type}, Me.onEndWS_GetAddDedDelegate, Me.onWS_GetAddDedCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Returns a plain String rather than a DTO array. The seven arguments, including the
        ''' password and verification code, are sent to the channel exactly as given, with no
        ''' processing in this class.
        ''' </summary>
        Public Function WS_RegisterUser(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal TenantId As String, ByVal TokenId As String, ByVal DeviceId As String) As String Implements WS_BMSSoap.WS_RegisterUser
            Return MyBase.Channel.WS_RegisterUser(CoId, EmailId, VeriCode, Password, TenantId, TokenId, DeviceId)
        End Function
        
        ''' <summary>
        ''' Hidden from default IntelliSense listings. EndWS_RegisterUser yields the string reply or
        ''' rethrows the fault.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_RegisterUser(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal TenantId As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_RegisterUser
            Return MyBase.Channel.BeginWS_RegisterUser(CoId, EmailId, VeriCode, Password, TenantId, TokenId, DeviceId, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_RegisterUser(ByVal result As System.IAsyncResult) As String Implements WS_BMSSoap.EndWS_RegisterUser
            Return MyBase.Channel.EndWS_RegisterUser(result)
        End Function
        
        ''' <summary>
        ''' Reads seven values from indices 0 to 6. Password is at index 3 and TenantId at index 4,
        ''' matching WS_RegisterUserAsync. Because all seven are strings, a swap such as Password
        ''' with VeriCode would not be detected.
        ''' </summary>
        Private Function OnBeginWS_RegisterUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim EmailId As String = CType(inValues(1),String)
            Dim VeriCode As String = CType(inValues(2),String)
            Dim Password As String = CType(inValues(3),String)
            Dim TenantId As String = CType(inValues(4),String)
            Dim TokenId As String = CType(inValues(5),String)
            Dim DeviceId As String = CType(inValues(6),String)
            Return Me.BeginWS_RegisterUser(CoId, EmailId, VeriCode, Password, TenantId, TokenId, DeviceId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The string reply is boxed the same way as the DTO arrays, so e.Results(0) holds it. A
        ''' Nothing reply becomes a Nothing element, not an empty array.
        ''' </summary>
        Private Function OnEndWS_RegisterUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndWS_RegisterUser(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnWS_RegisterUserCompleted(ByVal state As Object)
            ' With no handler attached, the registration outcome, including any error, is dropped.
            If (Not (Me.WS_RegisterUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent WS_RegisterUserCompleted(Me, New WS_RegisterUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub WS_RegisterUserAsync(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal TenantId As String, ByVal TokenId As String, ByVal DeviceId As String)
            Me.WS_RegisterUserAsync(CoId, EmailId, VeriCode, Password, TenantId, TokenId, DeviceId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts registration without blocking. The reply string or the error arrives only through
        ''' WS_RegisterUserCompleted.
        ''' </summary>
        Public Overloads Sub WS_RegisterUserAsync(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal TenantId As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal userState As Object)
            If (Me.onBeginWS_RegisterUserDelegate Is Nothing) Then
                Me.onBeginWS_RegisterUserDelegate = AddressOf Me.OnBeginWS_RegisterUser
            End If
            If (Me.onEndWS_RegisterUserDelegate Is Nothing) Then
                Me.onEndWS_RegisterUserDelegate = AddressOf Me.OnEndWS_RegisterUser
            End If
            If (Me.onWS_RegisterUserCompletedDelegate Is Nothing) Then
                Me.onWS_RegisterUserCompletedDelegate = AddressOf Me.OnWS_RegisterUserCompleted
            End If
            ' The order of these seven values is what OnBeginWS_RegisterUser reads by index.
            MyBase.InvokeAsync(Me.onBeginWS_RegisterUserDelegate, New Object() {CoId, EmailId, VeriCode, Password, TenantId, TokenId, DeviceId}, Me.onEndWS_RegisterUserDelegate, Me.onWS_RegisterUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Same seven-argument shape as WS_RegisterUser, but EmplId takes the fifth position where
        ''' WS_RegisterUser has TenantId. It returns a StatusDTO array instead of a string.
        ''' </summary>
        Public Function WS_RegisterUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal EmplId As String, ByVal TokenId As String, ByVal DeviceId As String) As BPM00100Front.WS_GetPropertyRef.StatusDTO() Implements WS_BMSSoap.WS_RegisterUserHD
            Return MyBase.Channel.WS_RegisterUserHD(CoId, EmailId, VeriCode, Password, EmplId, TokenId, DeviceId)
        End Function
        
        ''' <summary>
        ''' Hidden from default IntelliSense listings. Pair it with EndWS_RegisterUserHD using the
        ''' IAsyncResult it returns.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginWS_RegisterUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal EmplId As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements WS_BMSSoap.BeginWS_RegisterUserHD
            Return MyBase.Channel.BeginWS_RegisterUserHD(CoId, EmailId, VeriCode, Password, EmplId, TokenId, DeviceId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the call started by BeginWS_RegisterUserHD and returns the StatusDTO array, or
        ''' rethrows the fault from the service.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndWS_RegisterUserHD(ByVal result As System.IAsyncResult) As BPM00100Front.WS_GetPropertyRef.StatusDTO() Implements WS_BMSSoap.EndWS_RegisterUserHD
            Return MyBase.Channel.EndWS_RegisterUserHD(result)
        End Function
        
        ''' <summary>
        ''' Reads seven strings from indices 0 to 6, with EmplId at index 4. The indices follow the
        ''' parameter order of BeginWS_RegisterUserHD, so any array packed for this begin step must
        ''' use that same order.
        ''' </summary>
        Private Function OnBeginWS_RegisterUserHD(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim CoId As String = CType(inValues(0),String)
            Dim EmailId As String = CType(inValues(1),String)
            Dim VeriCode As String = CType(inValues(2),String)
            Dim Password As String = CType(inValues(3),String)
            Dim EmplId As String = CType(inValues(4),String)
            Dim TokenId As String = CType(inValues(5),String)
            Dim DeviceId As String = CType(inValues(6),String)
            Return Me.BeginWS_RegisterUserHD(CoId, EmailId, VeriCode, Password, EmplId, TokenId, DeviceId, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
