' Defines the message carried to the CheckCompany service operation and the proxy class that sends
' it. ParameterDTO holds company and database settings as a data contract, and
' IExtensibleDataObject keeps any extra members it receives. SAM01600ServiceClient is a ClientBase
' proxy whose blocking and Begin/End methods forward to the channel. CheckCompanyAsync uses the
' event-based pattern instead: InvokeAsync calls OnBeginCheckCompany, later calls
' OnEndCheckCompany, then posts OnCheckCompanyCompleted, which raises CheckCompanyCompleted.
Option Strict On
Option Explicit On

Imports System.ServiceModel

Namespace SAM01600ServiceRef
    
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ParameterDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01600Back"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class ParameterDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' The field is excluded from binary serialization under Serializable; the data contract
        ''' serializer reaches it through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private _CompanyIDField As String
        
        Private _CompanyNameField As String
        
        Private _ConnectionStringField As String
        
        Private _DatabaseNameField As String
        
        Private _DatabasePasswordField As String
        
        Private _InstanceModeField As Integer
        
        ''' <summary>
        ''' Holds members received from the service that this class does not define, so they are
        ''' written back if the same instance is sent again.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired means deserializing a message without this element fails, and the element is
        ''' always written, even when the value is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CompanyID() As String
            Get
                Return Me._CompanyIDField
            End Get
            Set
                Me._CompanyIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CompanyName() As String
            Get
                Return Me._CompanyNameField
            End Get
            Set
                Me._CompanyNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ConnectionString() As String
            Get
                Return Me._ConnectionStringField
            End Get
            Set
                Me._ConnectionStringField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DatabaseName() As String
            Get
                Return Me._DatabaseNameField
            End Get
            Set
                Me._DatabaseNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DatabasePassword() As String
            Get
                Return Me._DatabasePasswordField
            End Get
            Set
                Me._DatabasePasswordField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An unset value is sent as 0, because the member is required and Integer defaults to 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _InstanceMode() As Integer
            Get
                Return Me._InstanceModeField
            End Get
            Set
                Me._InstanceModeField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM01600ServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600ServiceRef.ISAM01600Service)
        Implements SAM01600Front.SAM01600ServiceRef.ISAM01600Service
        
        ''' <summary>
        ''' These three delegates are created lazily on the first CheckCompanyAsync call and then
        ''' reused for every later call on this client instance.
        ''' </summary>
        Private onBeginCheckCompanyDelegate As BeginOperationDelegate
        
        Private onEndCheckCompanyDelegate As EndOperationDelegate
        
        Private onCheckCompanyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the only client endpoint in configuration for this contract; if there are none or
        ''' several, ClientBase fails when it loads the endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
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
        
        ''' <summary>
        ''' Builds the endpoint entirely in code from the binding and address, with no configuration
        ''' lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised through the synchronization context that was current when CheckCompanyAsync was
        ''' called, so a UI caller receives it on its UI thread.
        ''' </summary>
        Public Event CheckCompanyCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives; a server fault surfaces here as an exception.
        ''' </summary>
        Public Sub CheckCompany(ByVal poParam As SAM01600Front.SAM01600ServiceRef.ParameterDTO) Implements SAM01600Front.SAM01600ServiceRef.ISAM01600Service.CheckCompany
            MyBase.Channel.CheckCompany(poParam)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCheckCompany(ByVal poParam As SAM01600Front.SAM01600ServiceRef.ParameterDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM01600Front.SAM01600ServiceRef.ISAM01600Service.BeginCheckCompany
            Return MyBase.Channel.BeginCheckCompany(poParam, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndCheckCompany(ByVal result As System.IAsyncResult) Implements SAM01600Front.SAM01600ServiceRef.ISAM01600Service.EndCheckCompany
            MyBase.Channel.EndCheckCompany(result)
        End Sub
        
        ''' <summary>
        ''' Unpacks the single argument from the array that CheckCompanyAsync built; index 0 is the
        ''' only input.
        ''' </summary>
        Private Function OnBeginCheckCompany(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim poParam As SAM01600Front.SAM01600ServiceRef.ParameterDTO = CType(inValues(0),SAM01600Front.SAM01600ServiceRef.ParameterDTO)
            Return Me.BeginCheckCompany(poParam, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing because the operation has no return or out values. Any fault rethrown by
        ''' EndCheckCompany is captured by InvokeAsync and reaches the completed event as Error.
        ''' </summary>
        Private Function OnEndCheckCompany(ByVal result As System.IAsyncResult) As Object()
            Me.EndCheckCompany(result)
            Return Nothing
        End Function
        
        Private Sub OnCheckCompanyCompleted(ByVal state As Object)
            ' With no handlers attached, the outcome is discarded, including any error.
            If (Not (Me.CheckCompanyCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600ServiceRef.ISAM01600Service).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM01600Front.SAM01600ServiceRef.ISAM01600Service).InvokeAsyncCompletedEventArgs)
                ' Only error, cancellation and user state are passed on; handlers must check Error
                ' to tell success from failure.
                RaiseEvent CheckCompanyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as user state, so handlers cannot tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub CheckCompanyAsync(ByVal poParam As SAM01600Front.SAM01600ServiceRef.ParameterDTO)
            Me.CheckCompanyAsync(poParam, Nothing)
        End Sub
        
        Public Overloads Sub CheckCompanyAsync(ByVal poParam As SAM01600Front.SAM01600ServiceRef.ParameterDTO, ByVal userState As Object)
            If (Me.onBeginCheckCompanyDelegate Is Nothing) Then
                Me.onBeginCheckCompanyDelegate = AddressOf Me.OnBeginCheckCompany
            End If
            If (Me.onEndCheckCompanyDelegate Is Nothing) Then
                Me.onEndCheckCompanyDelegate = AddressOf Me.OnEndCheckCompany
            End If
            If (Me.onCheckCompanyCompletedDelegate Is Nothing) Then
                Me.onCheckCompanyCompletedDelegate = AddressOf Me.OnCheckCompanyCompleted
            End If
            ' InvokeAsync begins the call with the one-element argument array. When it completes,
            ' it runs the end delegate and posts the completed delegate, passing userState through
            ' unchanged.
            MyBase.InvokeAsync(Me.onBeginCheckCompanyDelegate, New Object() {poParam}, Me.onEndCheckCompanyDelegate, Me.onCheckCompanyCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
