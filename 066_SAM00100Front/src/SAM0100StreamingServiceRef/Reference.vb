' Provides the client side of a WCF service with three operations: getCurrList and getListRateType
' each return a raw Message, and Dummy sends two lists of grid DTOs and returns nothing. Each
' operation can be called in three ways: blocking through the channel, through a Begin/End pair,
' or through an XxxAsync method that raises an XxxCompleted event. For the event form, XxxAsync
' caches three delegates and hands them to ClientBase.InvokeAsync. InvokeAsync then runs OnBegin,
' runs OnEnd to pack the reply into an object array, and posts OnXxxCompleted, which wraps that
' array in a completed-event-args object for subscribers. R_DTOBase is the data contract base that
' keeps unknown incoming members.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ServiceModel.Channels


Namespace SAM0100StreamingServiceRef
    
    ''' <summary>
    ''' KnownType lets the serializer accept a SAM00110GridDTO wherever R_DTOBase is declared. Name
    ''' and Namespace must equal the server's contract, or the type is not matched on the wire.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM00110GridDTO)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute()>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Marked NonSerialized so binary serialization, enabled by SerializableAttribute, skips
        ''' this field. Data contract serialization fills and reads it through IExtensibleDataObject
        ''' instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        '''<summary>
        '''Gets or sets the structure used by the serialization infrastructure to store data not recognized during deserialization.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Holds members received from the server that this class does not declare, so they
                ' are written back unchanged when the object is sent again.
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getCurrListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set from the completion's Results array. OnEndgetCurrList builds it with a single
        ''' element, the reply Message, at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class keeps the error, cancellation flag and user state, which Result checks
        ''' before touching results.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Gets completed event result (System.ServiceModel.Channels.Message).
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws if the call failed or was cancelled, so reading Result after a failure
                ' raises an exception instead of returning Nothing or indexing an empty array.
                Me.RaiseExceptionIfNecessary
                ' For example, a reply Message m becomes {m} in OnEndgetCurrList, so results(0) is
                ' m. The body of a WCF Message can be read only once.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getListRateTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Filled the same way as in the getCurrList args: a one-element array from
        ''' OnEndgetListRateType.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Gets completed event result (System.ServiceModel.Channels.Message).
        '''</summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws for a failed or cancelled call before results is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''This class was auto-generated by the Microsoft Service Reference Tool.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM00100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService)
        Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService
        
        ''' <summary>
        ''' The three delegates per operation start as Nothing and are created on the first XxxAsync
        ''' call, then reused for every later call on this client.
        ''' </summary>
        Private onBegingetCurrListDelegate As BeginOperationDelegate
        
        Private onEndgetCurrListDelegate As EndOperationDelegate
        
        Private ongetCurrListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetListRateTypeDelegate As BeginOperationDelegate
        
        Private onEndgetListRateTypeDelegate As EndOperationDelegate
        
        Private ongetListRateTypeCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Dummy's delegates follow the same lazy pattern. Its end delegate returns no values
        ''' because the operation has no result.
        ''' </summary>
        Private onBeginDummyDelegate As BeginOperationDelegate
        
        Private onEndDummyDelegate As EndOperationDelegate
        
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the default endpoint for this contract from configuration. ClientBase fails here
        ''' when configuration holds no such endpoint or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            ' Picks the endpoint from configuration by its name, which resolves the ambiguity when
            ' several endpoints share the contract.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' Keeps the binding and settings of the named endpoint but replaces its configured
            ' address with remoteAddress.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Needs no configuration at all: the binding and address fully describe the endpoint.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Event getCurrListCompleted As System.EventHandler(Of SAM00100Front.SAM0100StreamingServiceRef.getCurrListCompletedEventArgs)
        
        '''<remarks/>
        Public Event getListRateTypeCompleted As System.EventHandler(Of SAM00100Front.SAM0100StreamingServiceRef.getListRateTypeCompletedEventArgs)
        
        '''<remarks/>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<remarks/>
        Public Function getCurrList() As System.ServiceModel.Channels.Message Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.getCurrList
            ' Blocks the calling thread until the reply arrives; a service fault surfaces here as
            ' an exception.
            Return MyBase.Channel.getCurrList
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetCurrList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.BegingetCurrList
            ' Starts the call without blocking. The same IAsyncResult must later be passed to
            ' EndgetCurrList.
            Return MyBase.Channel.BegingetCurrList(callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetCurrList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.EndgetCurrList
            ' Waits for completion if needed and returns the reply, or rethrows the call's
            ' failure.
            Return MyBase.Channel.EndgetCurrList(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because getCurrList takes no parameters; getCurrListAsync passes
        ''' Nothing for it.
        ''' </summary>
        Private Function OnBegingetCurrList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCurrList(callback, asyncState)
        End Function
        
        Private Function OnEndgetCurrList(ByVal result As System.IAsyncResult) As Object()
            ' Any failure thrown by End is caught by InvokeAsync and handed to the completed
            ' callback as e.Error instead of the results.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCurrList(result)
            ' Packing the result as element 0 is what lets getCurrListCompletedEventArgs.Result
            ' read results(0).
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetCurrListCompleted(ByVal state As Object)
            ' getCurrListCompletedEvent is the backing field Visual Basic creates for the event.
            ' When nothing is subscribed, the completion is dropped and the reply is not read.
            If (Not (Me.getCurrListCompletedEvent) Is Nothing) Then
                ' state is the InvokeAsyncCompletedEventArgs that ClientBase passes to the
                ' callback. It is posted through the synchronization context captured when the
                ' call started, so in a UI app handlers run on the UI thread.
                Dim e As System.ServiceModel.ClientBase(Of SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCurrListCompleted(Me, New getCurrListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getCurrListAsync()
            ' Starts the call with no user state, so e.UserState is Nothing in the completed
            ' handler.
            Me.getCurrListAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getCurrListAsync(ByVal userState As Object)
            ' The delegates are built once so repeated calls do not allocate new ones; all three
            ' must be set before InvokeAsync uses them.
            If (Me.onBegingetCurrListDelegate Is Nothing) Then
                Me.onBegingetCurrListDelegate = AddressOf Me.OnBegingetCurrList
            End If
            If (Me.onEndgetCurrListDelegate Is Nothing) Then
                Me.onEndgetCurrListDelegate = AddressOf Me.OnEndgetCurrList
            End If
            If (Me.ongetCurrListCompletedDelegate Is Nothing) Then
                Me.ongetCurrListCompletedDelegate = AddressOf Me.OngetCurrListCompleted
            End If
            ' The inValues argument is Nothing because there are no operation parameters to pass
            ' on to OnBegingetCurrList.
            MyBase.InvokeAsync(Me.onBegingetCurrListDelegate, Nothing, Me.onEndgetCurrListDelegate, Me.ongetCurrListCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function getListRateType() As System.ServiceModel.Channels.Message Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.getListRateType
            ' Same blocking call as getCurrList, for the rate type list; the returned Message is
            ' likewise read-once.
            Return MyBase.Channel.getListRateType
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetListRateType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.BegingetListRateType
            Return MyBase.Channel.BegingetListRateType(callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetListRateType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.EndgetListRateType
            Return MyBase.Channel.EndgetListRateType(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues because the operation has no parameters.
        ''' </summary>
        Private Function OnBegingetListRateType(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetListRateType(callback, asyncState)
        End Function
        
        Private Function OnEndgetListRateType(ByVal result As System.IAsyncResult) As Object()
            ' The single reply Message becomes results(0) in getListRateTypeCompletedEventArgs.
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetListRateType(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetListRateTypeCompleted(ByVal state As Object)
            ' Raises the event only if a handler is attached; otherwise the reply is discarded.
            If (Not (Me.getListRateTypeCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getListRateTypeCompleted(Me, New getListRateTypeCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getListRateTypeAsync()
            Me.getListRateTypeAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getListRateTypeAsync(ByVal userState As Object)
            ' The delegates are created lazily on first use and then kept for later calls.
            If (Me.onBegingetListRateTypeDelegate Is Nothing) Then
                Me.onBegingetListRateTypeDelegate = AddressOf Me.OnBegingetListRateType
            End If
            If (Me.onEndgetListRateTypeDelegate Is Nothing) Then
                Me.onEndgetListRateTypeDelegate = AddressOf Me.OnEndgetListRateType
            End If
            If (Me.ongetListRateTypeCompletedDelegate Is Nothing) Then
                Me.ongetListRateTypeCompletedDelegate = AddressOf Me.OngetListRateTypeCompleted
            End If
            ' Passes Nothing as inValues and forwards userState so the handler can tell concurrent
            ' calls apart.
            MyBase.InvokeAsync(Me.onBegingetListRateTypeDelegate, Nothing, Me.onEndgetListRateTypeDelegate, Me.ongetListRateTypeCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of SAM00100GridDTO), ByVal poPar2 As System.Collections.Generic.List(Of SAM00110GridDTO)) Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.Dummy
            ' Sends both lists and blocks until the server acknowledges. There is no return value,
            ' but a fault still throws.
            MyBase.Channel.Dummy(poPar, poPar2)
        End Sub
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of SAM00100GridDTO), ByVal poPar2 As System.Collections.Generic.List(Of SAM00110GridDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar, poPar2, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService.EndDummy
            MyBase.Channel.EndDummy(result)
        End Sub
        
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The indexes follow the array built in DummyAsync: index 0 is poPar and index 1 is
            ' poPar2. Swapping them there would fail these casts.
            Dim poPar As System.Collections.Generic.List(Of SAM00100GridDTO) = CType(inValues(0),System.Collections.Generic.List(Of SAM00100GridDTO))
            Dim poPar2 As System.Collections.Generic.List(Of SAM00110GridDTO) = CType(inValues(1),System.Collections.Generic.List(Of SAM00110GridDTO))
            Return Me.BeginDummy(poPar, poPar2, callback, asyncState)
        End Function
        
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            ' End is still required: it completes the exchange and rethrows any failure, which
            ' InvokeAsync then reports as e.Error.
            Me.EndDummy(result)
            ' Returns Nothing because Dummy has no result; OnDummyCompleted never reads e.Results.
            Return Nothing
        End Function
        
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM00100Front.SAM0100StreamingServiceRef.ISAM00100StreamingService).InvokeAsyncCompletedEventArgs)
                ' A plain AsyncCompletedEventArgs is enough because only the error, cancellation
                ' flag and user state are reported.
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of SAM00100GridDTO), ByVal poPar2 As System.Collections.Generic.List(Of SAM00110GridDTO))
            ' Forwards to the three-argument overload with Nothing as the user state.
            Me.DummyAsync(poPar, poPar2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of SAM00100GridDTO), ByVal poPar2 As System.Collections.Generic.List(Of SAM00110GridDTO), ByVal userState As Object)
            ' As for the other operations, the delegates are created on first use and cached.
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' The two lists are boxed into inValues in the order OnBeginDummy unpacks them: poPar
            ' first, then poPar2.
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar, poPar2}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
