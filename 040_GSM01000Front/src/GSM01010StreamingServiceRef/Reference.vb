' Client-side types for calling IGSM01010StreamingService through System.ServiceModel.
' GSM01010DocNumGridDTO is the one data contract carried here, and it inherits R_DTOBase so that
' incoming elements it does not know survive a round trip in ExtensionData.
' GSM01010StreamingServiceClient passes each operation to the channel in three shapes: blocking,
' Begin/End, and an event-based ...Async form. In the ...Async form, InvokeAsync calls a begin
' delegate, then an end delegate that packs the reply into an Object array, then a completion
' callback that raises the matching event. getDataGridTransNum returns a raw Message instead of
' DTOs, and getDataGridTransNumCompletedEventArgs exposes element 0 of that array as its Result.
Namespace GSM01010StreamingServiceRef

    ''' <summary>
    ''' The serializer matches this class to the XML by the Name and Namespace strings, not by the
    ''' VB class name. Renaming the class is harmless, but changing either string breaks reading and
    ''' writing alike.
    ''' </summary>
    <System.Serializable()>
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM01010DocNumGridDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back")>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class GSM01010DocNumGridDTO
        Inherits R_DTOBase

        ''' <summary>
        ''' The serializer never touches these fields directly. Only the properties below carry
        ''' DataMember, so the fields are reached through them.
        ''' </summary>
        Private _CPROPERTY_IDField As String
        Private _cDeptCodeField As String
        Private _cDeptNameField As String
        Private _cPeriodNoField As String
        Private _cYearField As String
        Private _iLastNumberField As Integer
        Private _iYearField As Integer

        ''' <summary>
        ''' No Name is set, so the element is named exactly as the property, with the leading
        ''' underscore and casing. IsRequired:=True makes deserialization throw if the element is
        ''' missing, and every member of this class has it. With no Order set, members are written
        ''' alphabetically after the R_DTOBase part, so renaming a property also moves its element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set(ByVal value As String)
                Me._CPROPERTY_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cDeptCode() As String
            Get
                Return Me._cDeptCodeField
            End Get
            Set(ByVal value As String)
                Me._cDeptCodeField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cDeptName() As String
            Get
                Return Me._cDeptNameField
            End Get
            Set(ByVal value As String)
                Me._cDeptNameField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cPeriodNo() As String
            Get
                Return Me._cPeriodNoField
            End Get
            Set(ByVal value As String)
                Me._cPeriodNoField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cYear() As String
            Get
                Return Me._cYearField
            End Get
            Set(ByVal value As String)
                Me._cYearField = value
            End Set
        End Property

        ''' <summary>
        ''' An Integer member is always written. An instance whose value was never set sends 0, and
        ''' the service cannot tell that from a real 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _iLastNumber() As Integer
            Get
                Return Me._iLastNumberField
            End Get
            Set(ByVal value As Integer)
                Me._iLastNumberField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _iYear() As Integer
            Get
                Return Me._iYearField
            End Get
            Set(ByVal value As Integer)
                Me._iYearField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' KnownType lets a slot declared as R_DTOBase hold a GSM01010DocNumGridDTO. Without it, the
    ''' serializer rejects the derived type when it appears where the base is declared.
    ''' </summary>
    <System.Serializable()>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd")>
    <System.Runtime.Serialization.KnownType(GetType(GSM01010DocNumGridDTO))>
    Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' Holds elements the service sent that this contract does not define, and writes them back
        ''' when the object is sent again. NonSerialized only affects the formatter path enabled by
        ''' Serializable, not the data contract path.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal Value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class getDataGridTransNumCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Set once from the end delegate's return array. Index 0 is the reply Message.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when the
        ''' call failed, and an InvalidOperationException when it was cancelled. Handlers should
        ''' therefore check Error and Cancelled before reading Result.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class GSM01010StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of IGSM01010StreamingService)
        Implements IGSM01010StreamingService

        ''' <summary>
        ''' These delegates are built on the first ...Async call for each operation and reused by
        ''' every later call on the same client instance.
        ''' </summary>
        Private onBegingetDataGridTransNumDelegate As System.ServiceModel.ClientBase(Of IGSM01010StreamingService).BeginOperationDelegate
        Private onEndgetDataGridTransNumDelegate As System.ServiceModel.ClientBase(Of IGSM01010StreamingService).EndOperationDelegate
        Private ongetDataGridTransNumCompletedDelegate As System.Threading.SendOrPostCallback
        Private onBeginDummyDelegate As System.ServiceModel.ClientBase(Of IGSM01010StreamingService).BeginOperationDelegate
        Private onEndDummyDelegate As System.ServiceModel.ClientBase(Of IGSM01010StreamingService).EndOperationDelegate
        Private onDummyCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The constructors differ only in how ClientBase finds its endpoint. The options are:
        ''' default configuration, a named configuration, a named configuration with the address
        ''' overridden, or an explicit binding and address with no configuration lookup.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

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
        ''' Raised through the synchronization context captured when getDataGridTransNumAsync
        ''' started. If no handler is attached, the reply is dropped.
        ''' </summary>
        Public Event getDataGridTransNumCompleted As System.EventHandler(Of getDataGridTransNumCompletedEventArgs)

        Public Event DummyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)

        ''' <summary>
        ''' Blocking call. The reply comes back as an unparsed Message, and a Message body can be
        ''' read only once.
        ''' </summary>
        Public Function getDataGridTransNum() As System.ServiceModel.Channels.Message Implements IGSM01010StreamingService.getDataGridTransNum
            Return MyBase.Channel.getDataGridTransNum()
        End Function

        ''' <summary>
        ''' Each Begin call must be paired with one EndgetDataGridTransNum using the same
        ''' IAsyncResult. The End call is where the reply or any fault surfaces.
        ''' </summary>
        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function BegingetDataGridTransNum(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010StreamingService.BegingetDataGridTransNum
            Return MyBase.Channel.BegingetDataGridTransNum(callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function EndgetDataGridTransNum(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements IGSM01010StreamingService.EndgetDataGridTransNum
            Return MyBase.Channel.EndgetDataGridTransNum(result)
        End Function

        ''' <summary>
        ''' Adapter matching InvokeAsync's signature. inValues is ignored because the operation
        ''' takes no arguments, which is why getDataGridTransNumAsync passes Nothing for it.
        ''' </summary>
        Private Function OnBegingetDataGridTransNum(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetDataGridTransNum(callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the single reply in a one-element array.
        ''' getDataGridTransNumCompletedEventArgs.Result reads it from index 0, so the position must
        ''' not change.
        ''' </summary>
        Private Function OnEndgetDataGridTransNum(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetDataGridTransNum(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' state is the InvokeAsyncCompletedEventArgs built by InvokeAsync; it is rewrapped so
        ''' handlers get a typed Result. getDataGridTransNumCompletedEvent is the delegate field VB
        ''' declares behind the event, and it is Nothing while no handler is attached.
        ''' </summary>
        Private Sub OngetDataGridTransNumCompleted(ByVal state As Object)
            If (Not (Me.getDataGridTransNumCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM01010StreamingService).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IGSM01010StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getDataGridTransNumCompleted(Me, New getDataGridTransNumCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub getDataGridTransNumAsync()
            Me.getDataGridTransNumAsync(Nothing)
        End Sub

        ''' <summary>
        ''' userState is handed back unchanged as UserState in the event args, letting a handler
        ''' tell overlapping calls apart. The three delegates must exist before InvokeAsync runs the
        ''' begin, end and completion steps.
        ''' </summary>
        Public Overloads Sub getDataGridTransNumAsync(ByVal userState As Object)
            If (Me.onBegingetDataGridTransNumDelegate Is Nothing) Then
                Me.onBegingetDataGridTransNumDelegate = AddressOf Me.OnBegingetDataGridTransNum
            End If
            If (Me.onEndgetDataGridTransNumDelegate Is Nothing) Then
                Me.onEndgetDataGridTransNumDelegate = AddressOf Me.OnEndgetDataGridTransNum
            End If
            If (Me.ongetDataGridTransNumCompletedDelegate Is Nothing) Then
                Me.ongetDataGridTransNumCompletedDelegate = AddressOf Me.OngetDataGridTransNumCompleted
            End If
            MyBase.InvokeAsync(Me.onBegingetDataGridTransNumDelegate, Nothing, Me.onEndgetDataGridTransNumDelegate, Me.ongetDataGridTransNumCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Dummy has no return value, so only completion or a fault comes back from the service.
        ''' </summary>
        Public Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of GSM01010DocNumGridDTO)) Implements IGSM01010StreamingService.Dummy
            MyBase.Channel.Dummy(poPar)
        End Sub

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of GSM01010DocNumGridDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01010StreamingService.BeginDummy
            Return MyBase.Channel.BeginDummy(poPar, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Sub EndDummy(ByVal result As System.IAsyncResult) Implements IGSM01010StreamingService.EndDummy
            MyBase.Channel.EndDummy(result)
        End Sub

        ''' <summary>
        ''' Takes the list from inValues(0). DummyAsync must keep poPar at index 0, or this cast
        ''' fails or picks up the wrong value.
        ''' </summary>
        Private Function OnBeginDummy(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poPar As System.Collections.Generic.List(Of GSM01010DocNumGridDTO) = CType(inValues(0), System.Collections.Generic.List(Of GSM01010DocNumGridDTO))
            Return Me.BeginDummy(poPar, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returning Nothing is enough because OnDummyCompleted never reads Results. Only Error,
        ''' Cancelled and UserState reach its handler.
        ''' </summary>
        Private Function OnEndDummy(ByVal result As System.IAsyncResult) As Object()
            Me.EndDummy(result)
            Return Nothing
        End Function

        ''' <summary>
        ''' Uses plain AsyncCompletedEventArgs because there is no result to expose. Without a
        ''' handler, the completion is ignored.
        ''' </summary>
        Private Sub OnDummyCompleted(ByVal state As Object)
            If (Not (Me.DummyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IGSM01010StreamingService).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IGSM01010StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent DummyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of GSM01010DocNumGridDTO))
            Me.DummyAsync(poPar, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy delegate setup as getDataGridTransNumAsync. poPar is boxed into a one-element
        ''' array for OnBeginDummy to unpack, and a Nothing list is passed on unchanged.
        ''' </summary>
        Public Overloads Sub DummyAsync(ByVal poPar As System.Collections.Generic.List(Of GSM01010DocNumGridDTO), ByVal userState As Object)
            If (Me.onBeginDummyDelegate Is Nothing) Then
                Me.onBeginDummyDelegate = AddressOf Me.OnBeginDummy
            End If
            If (Me.onEndDummyDelegate Is Nothing) Then
                Me.onEndDummyDelegate = AddressOf Me.OnEndDummy
            End If
            If (Me.onDummyCompletedDelegate Is Nothing) Then
                Me.onDummyCompletedDelegate = AddressOf Me.OnDummyCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginDummyDelegate, New Object() {poPar}, Me.onEndDummyDelegate, Me.onDummyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
