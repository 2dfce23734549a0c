' Declares a WCF service contract for a lookup service and a client proxy that calls it.
' RFT_GET_GSB_GEOGRAPHY_INFO and getLookUpUnit take no arguments and return a raw
' System.ServiceModel.Channels.Message, so the caller reads the reply body itself. Dummy sends
' three DTO lists and gets no payload back. Each operation can be called three ways: blocking, as
' a Begin/End pair, or through an XxxAsync method that goes through ClientBase.InvokeAsync and
' raises an XxxCompleted event. That event path chains a private OnBegin adapter, an OnEnd helper
' that packs the reply into an object array, and an OnCompleted callback that turns
' InvokeAsyncCompletedEventArgs into the public event's arguments.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef
    
    ''' <summary>
    ''' The proxy and its channel share this contract, and ConfigurationName links it to the config
    ''' endpoint whose contract attribute carries this exact string. Server faults are declared as
    ''' R_ServiceExceptions, so they reach the client as FaultException(Of R_ServiceExceptions)
    ''' rather than a general FaultException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService")>  _
    Public Interface IBIMASAKTI_LookUpStreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are the bare operation name, not a namespace URI, so the server
        ''' has to dispatch on exactly this string. Because the return type is Message, WCF does not
        ''' deserialize the body. The caller gets the Message and can read it only once.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="RFT_GET_GSB_GEOGRAPHY_INFO", ReplyAction:="RFT_GET_GSB_GEOGRAPHY_INFO"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBIMASAKTI_LookUpStreamingService/RFT_GET_GSB_GEOGRAPHY_INFOR_Servi"& _ 
            "ceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function RFT_GET_GSB_GEOGRAPHY_INFO() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' AsyncPattern=true with the same Action makes WCF treat this Begin method and
        ''' EndRFT_GET_GSB_GEOGRAPHY_INFO as the same operation as the synchronous one, sending the
        ''' same message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="RFT_GET_GSB_GEOGRAPHY_INFO", ReplyAction:="RFT_GET_GSB_GEOGRAPHY_INFO")>  _
        Function BeginRFT_GET_GSB_GEOGRAPHY_INFO(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes a Begin started on the same channel and returns the reply Message, or rethrows
        ''' any fault or communication error raised while the call ran.
        ''' </summary>
        Function EndRFT_GET_GSB_GEOGRAPHY_INFO(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as RFT_GET_GSB_GEOGRAPHY_INFO: no request body, a bare-name Action and a raw
        ''' Message reply that the caller must read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getLookUpUnit", ReplyAction:="getLookUpUnit"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBIMASAKTI_LookUpStreamingService/getLookUpUnitR_ServiceExcep"& _ 
            "tionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getLookUpUnit() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin half of getLookUpUnit, tied to the synchronous form and to EndgetLookUpUnit by the
        ''' shared Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getLookUpUnit", ReplyAction:="getLookUpUnit")>  _
        Function BegingetLookUpUnit(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetLookUpUnit(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' This operation, unlike the other two, uses namespace-qualified Action URIs and takes
        ''' typed DTO lists, which the serializer writes into the request body. It is not one-way,
        ''' so the caller still waits for the DummyResponse reply even though nothing is returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IBIMASAKTI_LookUpStreamingService/Dummy", ReplyAction:="http://tempuri.org/IBIMASAKTI_LookUpStreamingService/DummyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(Global.R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBIMASAKTI_LookUpStreamingService/DummyR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of ParameterDTO), ByVal poPar1 As System.Collections.Generic.List(Of cmbBoxDTO), ByVal poPar2 As System.Collections.Generic.List(Of LookUpUnitDTO))
        
        ''' <summary>
        ''' All three lists are passed at Begin time. EndDummy only completes the call and surfaces
        ''' any fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/IBIMASAKTI_LookUpStreamingService/Dummy", ReplyAction:="http://tempuri.org/IBIMASAKTI_LookUpStreamingService/DummyResponse")>  _
        Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of ParameterDTO), ByVal poPar1 As System.Collections.Generic.List(Of cmbBoxDTO), ByVal poPar2 As System.Collections.Generic.List(Of LookUpUnitDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndDummy(ByVal result As System.IAsyncResult)
    End Interface
    
    ''' <summary>
    ''' ClientBase creates the channel from the endpoint or binding given to a constructor, and each
    ''' contract method forwards to MyBase.Channel. Close or abort an instance when done; once its
    ''' channel has faulted, it cannot be reused.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class BIMASAKTI_LookUpStreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService)
        Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService
        
        ''' <summary>
        ''' The begin, end and completed delegates back the event-based path. Each is created on the
        ''' first XxxAsync call and reused afterwards.
        ''' </summary>
        Private onBeginRFT_GET_GSB_GEOGRAPHY_INFODelegate As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).BeginOperationDelegate
        
        Private onEndRFT_GET_GSB_GEOGRAPHY_INFODelegate As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).EndOperationDelegate
        
        ''' <summary>
        ''' InvokeAsync posts this callback through the SynchronizationContext it captured, so when
        ''' the call starts on a UI thread, the Completed event is raised on that thread.
        ''' </summary>
        Private onRFT_GET_GSB_GEOGRAPHY_INFOCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached begin adapter for getLookUpUnitAsync, built the same way as the geography
        ''' delegates.
        ''' </summary>
        Private onBegingetLookUpUnitDelegate As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).BeginOperationDelegate
        
        Private onEndgetLookUpUnitDelegate As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).EndOperationDelegate
        
        Private ongetLookUpUnitCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached begin adapter for DummyAsync. Unlike the other two adapters, it has to unpack
        ''' arguments from inValues.
        ''' </summary>
        Private onBeginDummyDelegate As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).BeginOperationDelegate
        
        Private onEndDummyDelegate As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).EndOperationDelegate
        
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the single config endpoint for this contract. Throws if the config has no such
        ''' endpoint or has more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Chooses the config endpoint by its name attribute, which is needed when several
        ''' endpoints share this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding settings from the named config endpoint but uses the given address, which
        ''' must parse as an absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no config at all. Settings such as transfer mode and message size limits must
        ''' already be on the binding passed in.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        '''<remarks/>
        Public Event RFT_GET_GSB_GEOGRAPHY_INFOCompleted As System.EventHandler(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.RFT_GET_GSB_GEOGRAPHY_INFOCompletedEventArgs)
        
        '''<remarks/>
        Public Event getLookUpUnitCompleted As System.EventHandler(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.getLookUpUnitCompletedEventArgs)
        
        '''<remarks/>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        '''<remarks/>
        Public Function RFT_GET_GSB_GEOGRAPHY_INFO() As System.ServiceModel.Channels.Message Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.RFT_GET_GSB_GEOGRAPHY_INFO
            ' Blocks until the reply arrives. The caller owns the returned Message and must read
            ' or close it.
            Return MyBase.Channel.RFT_GET_GSB_GEOGRAPHY_INFO
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginRFT_GET_GSB_GEOGRAPHY_INFO(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.BeginRFT_GET_GSB_GEOGRAPHY_INFO
            Return MyBase.Channel.BeginRFT_GET_GSB_GEOGRAPHY_INFO(callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndRFT_GET_GSB_GEOGRAPHY_INFO(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.EndRFT_GET_GSB_GEOGRAPHY_INFO
            Return MyBase.Channel.EndRFT_GET_GSB_GEOGRAPHY_INFO(result)
        End Function
        
        ''' <summary>
        ''' Matches the BeginOperationDelegate signature. inValues is ignored because InvokeAsync is
        ''' given Nothing for this parameterless operation.
        ''' </summary>
        Private Function OnBeginRFT_GET_GSB_GEOGRAPHY_INFO(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginRFT_GET_GSB_GEOGRAPHY_INFO(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single reply Message in a one-element array. InvokeAsync hands that array to
        ''' the completed callback as e.Results.
        ''' </summary>
        Private Function OnEndRFT_GET_GSB_GEOGRAPHY_INFO(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndRFT_GET_GSB_GEOGRAPHY_INFO(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' RFT_GET_GSB_GEOGRAPHY_INFOCompletedEvent is the backing delegate Visual Basic creates
        ''' for the event; if it is Nothing, no handler is attached and nothing is raised. If the
        ''' call failed, e.Error is set, so handlers should check it before using the result.
        ''' </summary>
        Private Sub OnRFT_GET_GSB_GEOGRAPHY_INFOCompleted(ByVal state As Object)
            If (Not (Me.RFT_GET_GSB_GEOGRAPHY_INFOCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent RFT_GET_GSB_GEOGRAPHY_INFOCompleted(Me, New BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.RFT_GET_GSB_GEOGRAPHY_INFOCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RFT_GET_GSB_GEOGRAPHY_INFOAsync()
            ' Overload with no userState. When two such calls overlap, their handlers cannot tell
            ' which completion belongs to which call.
            Me.RFT_GET_GSB_GEOGRAPHY_INFOAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RFT_GET_GSB_GEOGRAPHY_INFOAsync(ByVal userState As Object)
            ' Each delegate is built once and cached in its field, so repeated calls reuse it
            ' instead of creating new delegates.
            If (Me.onBeginRFT_GET_GSB_GEOGRAPHY_INFODelegate Is Nothing) Then
                Me.onBeginRFT_GET_GSB_GEOGRAPHY_INFODelegate = AddressOf Me.OnBeginRFT_GET_GSB_GEOGRAPHY_INFO
            End If
            If (Me.onEndRFT_GET_GSB_GEOGRAPHY_INFODelegate Is Nothing) Then
                Me.onEndRFT_GET_GSB_GEOGRAPHY_INFODelegate = AddressOf Me.OnEndRFT_GET_GSB_GEOGRAPHY_INFO
            End If
            If (Me.onRFT_GET_GSB_GEOGRAPHY_INFOCompletedDelegate Is Nothing) Then
                Me.onRFT_GET_GSB_GEOGRAPHY_INFOCompletedDelegate = AddressOf Me.OnRFT_GET_GSB_GEOGRAPHY_INFOCompleted
            End If
            ' Passes Nothing for inValues because the operation takes no arguments. InvokeAsync
            ' calls the begin delegate, runs the end delegate when the reply arrives, then posts
            ' the completed delegate with results, error, cancellation and userState.
            MyBase.InvokeAsync(Me.onBeginRFT_GET_GSB_GEOGRAPHY_INFODelegate, Nothing, Me.onEndRFT_GET_GSB_GEOGRAPHY_INFODelegate, Me.onRFT_GET_GSB_GEOGRAPHY_INFOCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Function getLookUpUnit() As System.ServiceModel.Channels.Message Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.getLookUpUnit
            ' Blocking call with the same rules as RFT_GET_GSB_GEOGRAPHY_INFO: the caller must
            ' read the returned Message, and faults arrive as FaultException(Of
            ' R_ServiceExceptions).
            Return MyBase.Channel.getLookUpUnit
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLookUpUnit(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.BegingetLookUpUnit
            Return MyBase.Channel.BegingetLookUpUnit(callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetLookUpUnit(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.EndgetLookUpUnit
            Return MyBase.Channel.EndgetLookUpUnit(result)
        End Function
        
        ''' <summary>
        ''' Parameterless adapter; inValues is unused because getLookUpUnitAsync passes Nothing.
        ''' </summary>
        Private Function OnBegingetLookUpUnit(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetLookUpUnit(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A one-element array holding the reply Message, which reaches the completed callback as
        ''' e.Results.
        ''' </summary>
        Private Function OnEndgetLookUpUnit(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetLookUpUnit(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getLookUpUnitCompleted only when a handler is attached, copying results, error,
        ''' cancellation and userState into the event's own argument type.
        ''' </summary>
        Private Sub OngetLookUpUnitCompleted(ByVal state As Object)
            If (Not (Me.getLookUpUnitCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getLookUpUnitCompleted(Me, New BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.getLookUpUnitCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getLookUpUnitAsync()
            Me.getLookUpUnitAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getLookUpUnitAsync(ByVal userState As Object)
            ' Lazily creates and caches the three delegates, so only the first call pays for
            ' creating them.
            If (Me.onBegingetLookUpUnitDelegate Is Nothing) Then
                Me.onBegingetLookUpUnitDelegate = AddressOf Me.OnBegingetLookUpUnit
            End If
            If (Me.onEndgetLookUpUnitDelegate Is Nothing) Then
                Me.onEndgetLookUpUnitDelegate = AddressOf Me.OnEndgetLookUpUnit
            End If
            If (Me.ongetLookUpUnitCompletedDelegate Is Nothing) Then
                Me.ongetLookUpUnitCompletedDelegate = AddressOf Me.OngetLookUpUnitCompleted
            End If
            ' Same InvokeAsync sequence as the geography call: begin, end, then the completed
            ' callback posted to the captured context.
            MyBase.InvokeAsync(Me.onBegingetLookUpUnitDelegate, Nothing, Me.onEndgetLookUpUnitDelegate, Me.ongetLookUpUnitCompletedDelegate, userState)
        End Sub
        
        '''<remarks/>
        Public Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of ParameterDTO), ByVal poPar1 As System.Collections.Generic.List(Of cmbBoxDTO), ByVal poPar2 As System.Collections.Generic.List(Of LookUpUnitDTO)) Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.Dummy
            ' Blocks until the DummyResponse reply arrives. A server fault is rethrown here even
            ' though no value comes back.
            MyBase.Channel.Dummy(poPar, poPar1, poPar2)
        End Sub
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of ParameterDTO), ByVal poPar1 As System.Collections.Generic.List(Of cmbBoxDTO), ByVal poPar2 As System.Collections.Generic.List(Of LookUpUnitDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar, poPar1, poPar2, callback, asyncState)
        End Function
        
        '''<remarks/>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService.EndDummy
            MyBase.Channel.EndDummy(result)
        End Sub
        
        ''' <summary>
        ''' Unpacks inValues in the order DummyAsync packs them. If that order changes at either
        ''' place, these CType casts throw InvalidCastException.
        ''' </summary>
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poPar As System.Collections.Generic.List(Of ParameterDTO) = CType(inValues(0),System.Collections.Generic.List(Of ParameterDTO))
            Dim poPar1 As System.Collections.Generic.List(Of cmbBoxDTO) = CType(inValues(1),System.Collections.Generic.List(Of cmbBoxDTO))
            Dim poPar2 As System.Collections.Generic.List(Of LookUpUnitDTO) = CType(inValues(2),System.Collections.Generic.List(Of LookUpUnitDTO))
            Return Me.BeginDummy(poPar, poPar1, poPar2, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no result, so the completed callback never
        ''' reads e.Results.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Me.EndDummy(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Uses plain AsyncCompletedEventArgs because there is no result to carry. Handlers get
        ''' only the error, the cancellation flag and userState.
        ''' </summary>
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.IBIMASAKTI_LookUpStreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of ParameterDTO), ByVal poPar1 As System.Collections.Generic.List(Of cmbBoxDTO), ByVal poPar2 As System.Collections.Generic.List(Of LookUpUnitDTO))
            ' Overload with no userState; it passes Nothing through to the four-argument form.
            Me.DummyAsync(poPar, poPar1, poPar2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of ParameterDTO), ByVal poPar1 As System.Collections.Generic.List(Of cmbBoxDTO), ByVal poPar2 As System.Collections.Generic.List(Of LookUpUnitDTO), ByVal userState As Object)
            ' Delegates are cached on first use, as in the other XxxAsync methods.
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' Packs the three lists into inValues at indexes 0, 1 and 2, the order OnBeginDummy
            ' reads them back in.
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar, poPar1, poPar2}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
        
    End Class
    
End Namespace
