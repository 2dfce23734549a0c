' Client proxy for a streaming service whose only operation returns a raw WCF Message. The
' synchronous and Begin/End calls forward straight to the base class's channel. The event-based
' GetDataAsync path passes three cached delegates to ClientBase.InvokeAsync. The begin delegate
' starts the call, and the end delegate wraps the returned Message in a one-element array. The
' completion callback turns the base's completion arguments into GetDataCompletedEventArgs and
' raises GetDataCompleted. The delegate fields are shared state, created on the first async call
' and reused afterwards.
Option Strict On
Option Explicit On

Imports System.ServiceModel


Namespace SAM02700StreamingServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class SAM02700StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService)
        Implements SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService
        
        ''' <summary>
        ''' Holds Nothing until the first GetDataAsync call assigns it, as do the two fields below.
        ''' </summary>
        Private onBeginGetDataDelegate As System.ServiceModel.ClientBase(Of SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService).BeginOperationDelegate
        
        Private onEndGetDataDelegate As System.ServiceModel.ClientBase(Of SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService).EndOperationDelegate
        
        Private onGetDataCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each constructor only hands its arguments to ClientBase, which resolves the binding and
        ''' address; this parameterless form uses the endpoint from configuration.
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
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Event GetDataCompleted As System.EventHandler(Of SAM02700Front.SAM02700StreamingServiceRef.GetDataCompletedEventArgs)
        
        ''' <summary>
        ''' The Message is returned exactly as the channel produced it, with no parsing or
        ''' unwrapping here.
        ''' </summary>
        Public Function GetData() As System.ServiceModel.Channels.Message Implements SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService.GetData
            Return MyBase.Channel.GetData
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService.BeginGetData
            Return MyBase.Channel.BeginGetData(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetData(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService.EndGetData
            Return MyBase.Channel.EndGetData(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no inputs; GetDataAsync passes Nothing
        ''' for it.
        ''' </summary>
        Private Function OnBeginGetData(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginGetData(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the single Message into the object-array shape InvokeAsync expects, so it reaches
        ''' the completed handler through e.Results.
        ''' </summary>
        Private Function OnEndGetData(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndGetData(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' InvokeAsync calls this through the SendOrPostCallback. When no handler is attached, the
        ''' check skips building event arguments. The state object is cast to
        ''' InvokeAsyncCompletedEventArgs, whose results, error, cancellation flag and user state
        ''' are copied into the typed arguments.
        ''' </summary>
        Private Sub OnGetDataCompleted(ByVal state As Object)
            If (Not (Me.GetDataCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02700Front.SAM02700StreamingServiceRef.ISAM02700StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetDataCompleted(Me, New SAM02700Front.SAM02700StreamingServiceRef.GetDataCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts the call with no user state, so handlers receive Nothing as UserState.
        ''' </summary>
        Public Sub GetDataAsync()
            Me.GetDataAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Each delegate is created only when its field is still Nothing, so repeated calls reuse
        ''' the same instances. userState flows unchanged to the completed event, letting callers
        ''' tell overlapping calls apart.
        ''' </summary>
        Public Sub GetDataAsync(ByVal userState As Object)
            If (Me.onBeginGetDataDelegate Is Nothing) Then
                Me.onBeginGetDataDelegate = AddressOf Me.OnBeginGetData
            End If
            If (Me.onEndGetDataDelegate Is Nothing) Then
                Me.onEndGetDataDelegate = AddressOf Me.OnEndGetData
            End If
            If (Me.onGetDataCompletedDelegate Is Nothing) Then
                Me.onGetDataCompletedDelegate = AddressOf Me.OnGetDataCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginGetDataDelegate, Nothing, Me.onEndGetDataDelegate, Me.onGetDataCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
