' Defines the client side of a WCF streaming service: three data contracts, three
' completion-argument types, and a ClientBase proxy that forwards calls to the service channel.
' Each operation can be called three ways: synchronously, through the Begin/End pair on the
' channel, or through the event-based Async method. The Async method passes cached
' OnBegin/OnEnd/OnCompleted delegates to ClientBase.InvokeAsync. InvokeAsync starts the call with
' OnBegin and collects the return value with OnEnd as an object array. It then runs OnCompleted,
' which wraps that array in a typed event-args object and raises the matching Completed event.
' Three operations return a raw Message rather than a typed list, while Dummy takes the three DTO
' list types and returns nothing.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ComponentModel

Namespace SAM01000StreamingServiceRef
    
    ''' <summary>
    ''' Data contract with two optional string members; unknown members from the service are kept in
    ''' ExtensionData so a round trip does not drop them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM01000GridDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01000Back"),  _
     System.SerializableAttribute()>  _
    Public Class SAM01000GridDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Excluded from binary serialization under the Serializable attribute; only the data
        ''' contract serializer fills it, with members this class does not declare.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed when this field is absent from the
        ''' stream; it then stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCOMPANY_IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCOMPANY_NAMEField As String
        
        ''' <summary>
        ''' Hidden from designers and property grids; the data contract serializer reads and writes
        ''' unrecognised members through this property.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The member name on the wire is the property name, so renaming the property changes the
        ''' contract unless a Name is given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCOMPANY_ID() As String
            Get
                Return Me.CCOMPANY_IDField
            End Get
            Set
                Me.CCOMPANY_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCOMPANY_NAME() As String
            Get
                Return Me.CCOMPANY_NAMEField
            End Get
            Set
                Me.CCOMPANY_NAMEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base contract in a separate contract namespace; KnownType lets the serializer accept an
    ''' SMTPDTO instance where R_DTOBase is declared.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SMTPDTO)),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute()>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Filled only by the data contract serializer; skipped by binary serialization because of
        ''' NonSerialized.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Data contract holding two optional string members; like the grid DTO, it keeps unrecognised
    ''' members in ExtensionData.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PlatformDTOnon", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01000Back"),  _
     System.SerializableAttribute()>  _
    Public Class PlatformDTOnon
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Absent in an older binary stream, this field deserializes as Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLATFORM_IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPLATFORM_TYPEField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized under the property name; the Optional fields behind these properties mean
        ''' either may be Nothing after deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLATFORM_ID() As String
            Get
                Return Me.CPLATFORM_IDField
            End Get
            Set
                Me.CPLATFORM_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPLATFORM_TYPE() As String
            Get
                Return Me.CPLATFORM_TYPEField
            End Get
            Set
                Me.CPLATFORM_TYPEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for getCompListAsync; exposes the Message that OnEndgetCompList placed
    ''' in slot 0 of the results array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class getCompListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Array produced by OnEndgetCompList; holds exactly one element, the reply Message, when
        ''' the call succeeded.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and user state that
            ' RaiseExceptionIfNecessary checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled, so results(0) is reached only
                ' after success.
                Me.RaiseExceptionIfNecessary()
                ' The Message can be read only once, so a handler that consumes the body must not
                ' hand the same Result to another reader.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the getCompList arguments, but fed by OnEndgetSMTPList; Result throws first if
    ''' the call failed or was cancelled.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class getSMTPListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary()
                ' Slot 0 is the only element OnEndgetSMTPList puts in the array.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for GetPlatformListAsync; Result throws on error or cancellation before
    ''' it reads the single-element array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class GetPlatformListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary()
                ' Filled from OnEndGetPlatformList's one-element array; the cast expects a Message
                ' there.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Proxy over the ISAM01000StreamingService channel; every public operation either calls the
    ''' channel directly or routes through InvokeAsync with the private On* helpers below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class SAM01000StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService)
        Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService

        ''' <summary>
        ''' Created the first time getCompListAsync is called and reused after that; each operation
        ''' keeps three such delegates: begin, end and completion.
        ''' </summary>
        Private onBegingetCompListDelegate As BeginOperationDelegate

        Private onEndgetCompListDelegate As EndOperationDelegate

        ''' <summary>
        ''' InvokeAsync posts this callback through the synchronization context captured at call
        ''' time, so Completed handlers run on the caller's context, such as a UI thread.
        ''' </summary>
        Private ongetCompListCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBegingetSMTPListDelegate As BeginOperationDelegate

        Private onEndgetSMTPListDelegate As EndOperationDelegate

        Private ongetSMTPListCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginDummyDelegate As BeginOperationDelegate

        Private onEndDummyDelegate As EndOperationDelegate

        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginGetPlatformListDelegate As BeginOperationDelegate

        Private onEndGetPlatformListDelegate As EndOperationDelegate

        Private onGetPlatformListCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Reads the single endpoint for the contract from the application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Picks a named endpoint element from configuration; the other overloads also override the
        ''' address or supply binding and address in code.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Raised by OngetCompListCompleted; handlers must read Result only after checking Error
        ''' and Cancelled, or Result will throw.
        ''' </summary>
        Public Event getCompListCompleted As System.EventHandler(Of getCompListCompletedEventArgs)

        Public Event getSMTPListCompleted As System.EventHandler(Of getSMTPListCompletedEventArgs)

        ''' <summary>
        ''' Dummy returns nothing, so its event uses the plain AsyncCompletedEventArgs with no
        ''' Result.
        ''' </summary>
        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)

        Public Event GetPlatformListCompleted As System.EventHandler(Of GetPlatformListCompletedEventArgs)

        ''' <summary>
        ''' Blocking call; the channel is opened on first use and the reply Message is returned as
        ''' is, not deserialized.
        ''' </summary>
        Public Function getCompList() As System.ServiceModel.Channels.Message Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.getCompList
            Return MyBase.Channel.getCompList
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BegingetCompList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.BegingetCompList
            Return MyBase.Channel.BegingetCompList(callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndgetCompList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.EndgetCompList
            Return MyBase.Channel.EndgetCompList(result)
        End Function

        ''' <summary>
        ''' inValues is ignored because getCompList takes no arguments; getCompListAsync passes
        ''' Nothing for it.
        ''' </summary>
        Private Function OnBegingetCompList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetCompList(callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the reply in a one-element array; InvokeAsync hands this array on as e.Results,
        ''' and the event args read it back at index 0.
        ''' </summary>
        Private Function OnEndgetCompList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetCompList(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Skips building event args when nobody is subscribed; state is the
        ''' InvokeAsyncCompletedEventArgs that InvokeAsync passes to the completion callback.
        ''' </summary>
        Private Sub OngetCompListCompleted(ByVal state As Object)
            If (Not (Me.getCompListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getCompListCompleted(Me, New getCompListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Convenience overload with no user state; the Completed event then carries Nothing in
        ''' UserState.
        ''' </summary>
        Public Sub getCompListAsync()
            Me.getCompListAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Creates the three delegates lazily and reuses them on later calls, then hands them to
        ''' InvokeAsync; the event fires once per call, with userState echoed back.
        ''' </summary>
        Public Sub getCompListAsync(ByVal userState As Object)
            If (Me.onBegingetCompListDelegate Is Nothing) Then
                Me.onBegingetCompListDelegate = AddressOf Me.OnBegingetCompList
            End If
            If (Me.onEndgetCompListDelegate Is Nothing) Then
                Me.onEndgetCompListDelegate = AddressOf Me.OnEndgetCompList
            End If
            If (Me.ongetCompListCompletedDelegate Is Nothing) Then
                Me.ongetCompListCompletedDelegate = AddressOf Me.OngetCompListCompleted
            End If
            ' Nothing is passed as inValues because the operation has no parameters.
            Me.InvokeAsync(Me.onBegingetCompListDelegate, Nothing, Me.onEndgetCompListDelegate, Me.ongetCompListCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Blocking call that returns the reply Message from the channel without deserializing it.
        ''' </summary>
        Public Function getSMTPList() As System.ServiceModel.Channels.Message Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.getSMTPList
            Return MyBase.Channel.getSMTPList
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BegingetSMTPList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.BegingetSMTPList
            Return MyBase.Channel.BegingetSMTPList(callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndgetSMTPList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.EndgetSMTPList
            Return MyBase.Channel.EndgetSMTPList(result)
        End Function

        ''' <summary>
        ''' Ignores inValues, matching the Nothing that getSMTPListAsync passes in.
        ''' </summary>
        Private Function OnBegingetSMTPList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetSMTPList(callback, asyncState)
        End Function

        ''' <summary>
        ''' A one-element array, so getSMTPListCompletedEventArgs.Result can read index 0.
        ''' </summary>
        Private Function OnEndgetSMTPList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetSMTPList(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Converts the InvokeAsync state into typed args and raises getSMTPListCompleted only if a
        ''' handler is attached.
        ''' </summary>
        Private Sub OngetSMTPListCompleted(ByVal state As Object)
            If (Not (Me.getSMTPListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getSMTPListCompleted(Me, New getSMTPListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Sub getSMTPListAsync()
            Me.getSMTPListAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy-delegate pattern as getCompListAsync; each call raises getSMTPListCompleted
        ''' once, carrying this userState.
        ''' </summary>
        Public Sub getSMTPListAsync(ByVal userState As Object)
            If (Me.onBegingetSMTPListDelegate Is Nothing) Then
                Me.onBegingetSMTPListDelegate = AddressOf Me.OnBegingetSMTPList
            End If
            If (Me.onEndgetSMTPListDelegate Is Nothing) Then
                Me.onEndgetSMTPListDelegate = AddressOf Me.OnEndgetSMTPList
            End If
            If (Me.ongetSMTPListCompletedDelegate Is Nothing) Then
                Me.ongetSMTPListCompletedDelegate = AddressOf Me.OngetSMTPListCompleted
            End If
            Me.InvokeAsync(Me.onBegingetSMTPListDelegate, Nothing, Me.onEndgetSMTPListDelegate, Me.ongetSMTPListCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Sends the three lists to the service and waits for it to finish; no value comes back.
        ''' </summary>
        Public Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of SAM01000GridDTO), ByVal poPar1 As System.Collections.Generic.List(Of SMTPDTO), ByVal poPar2 As System.Collections.Generic.List(Of PlatformDTOnon)) Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.Dummy
            MyBase.Channel.Dummy(poPar, poPar1, poPar2)
        End Sub

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of SAM01000GridDTO), ByVal poPar1 As System.Collections.Generic.List(Of SMTPDTO), ByVal poPar2 As System.Collections.Generic.List(Of PlatformDTOnon), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar, poPar1, poPar2, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.EndDummy
            MyBase.Channel.EndDummy(result)
        End Sub

        ''' <summary>
        ''' Unpacks inValues by position, so the order must match the array built in DummyAsync:
        ''' grid list, SMTPDTO list, platform list.
        ''' </summary>
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poPar As System.Collections.Generic.List(Of SAM01000GridDTO) = CType(inValues(0), System.Collections.Generic.List(Of SAM01000GridDTO))
            Dim poPar1 As System.Collections.Generic.List(Of SMTPDTO) = CType(inValues(1), System.Collections.Generic.List(Of SMTPDTO))
            Dim poPar2 As System.Collections.Generic.List(Of PlatformDTOnon) = CType(inValues(2), System.Collections.Generic.List(Of PlatformDTOnon))
            Return Me.BeginDummy(poPar, poPar1, poPar2, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns Nothing because there is no result; EndDummy still has to be called so that
        ''' service faults reach e.Error.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Me.EndDummy(result)
            Return Nothing
        End Function

        ''' <summary>
        ''' Builds plain AsyncCompletedEventArgs, without e.Results, since the operation has no
        ''' return value.
        ''' </summary>
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Overload without user state; the DummyCompleted event will report Nothing as UserState.
        ''' </summary>
        Public Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of SAM01000GridDTO), ByVal poPar1 As System.Collections.Generic.List(Of SMTPDTO), ByVal poPar2 As System.Collections.Generic.List(Of PlatformDTOnon))
            Me.DummyAsync(poPar, poPar1, poPar2, Nothing)
        End Sub

        ''' <summary>
        ''' Caches the three Dummy delegates on first use and starts the call through InvokeAsync.
        ''' </summary>
        Public Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of SAM01000GridDTO), ByVal poPar1 As System.Collections.Generic.List(Of SMTPDTO), ByVal poPar2 As System.Collections.Generic.List(Of PlatformDTOnon), ByVal userState As Object)
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            ' The array order here defines the indexes that OnBeginDummy reads back; reordering
            ' one without the other would pass lists to the wrong parameters or fail the casts.
            Me.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar, poPar1, poPar2}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Blocking call returning the raw reply Message from the channel.
        ''' </summary>
        Public Function GetPlatformList() As System.ServiceModel.Channels.Message Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.GetPlatformList
            Return MyBase.Channel.GetPlatformList
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetPlatformList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.BeginGetPlatformList
            Return MyBase.Channel.BeginGetPlatformList(callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetPlatformList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService.EndGetPlatformList
            Return MyBase.Channel.EndGetPlatformList(result)
        End Function

        ''' <summary>
        ''' inValues is unused; GetPlatformListAsync supplies Nothing.
        ''' </summary>
        Private Function OnBeginGetPlatformList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetPlatformList(callback, asyncState)
        End Function

        ''' <summary>
        ''' Places the reply in slot 0 of a new array, where
        ''' GetPlatformListCompletedEventArgs.Result expects it.
        ''' </summary>
        Private Function OnEndGetPlatformList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetPlatformList(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetPlatformListCompleted with typed args built from the InvokeAsync state, but
        ''' only when a handler is attached.
        ''' </summary>
        Private Sub OnGetPlatformListCompleted(ByVal state As Object)
            If (Not (Me.GetPlatformListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of SAM01000Front.SAM01000StreamingServiceRef.ISAM01000StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetPlatformListCompleted(Me, New GetPlatformListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Sub GetPlatformListAsync()
            Me.GetPlatformListAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Same flow as the other list operations: cache the delegates, then InvokeAsync with no
        ''' input values and the caller's userState.
        ''' </summary>
        Public Sub GetPlatformListAsync(ByVal userState As Object)
            If (Me.onBeginGetPlatformListDelegate Is Nothing) Then
                Me.onBeginGetPlatformListDelegate = AddressOf Me.OnBeginGetPlatformList
            End If
            If (Me.onEndGetPlatformListDelegate Is Nothing) Then
                Me.onEndGetPlatformListDelegate = AddressOf Me.OnEndGetPlatformList
            End If
            If (Me.onGetPlatformListCompletedDelegate Is Nothing) Then
                Me.onGetPlatformListCompletedDelegate = AddressOf Me.OnGetPlatformListCompleted
            End If
            Me.InvokeAsync(Me.onBeginGetPlatformListDelegate, Nothing, Me.onEndGetPlatformListDelegate, Me.onGetPlatformListCompletedDelegate, userState)
        End Sub

    End Class

End Namespace
