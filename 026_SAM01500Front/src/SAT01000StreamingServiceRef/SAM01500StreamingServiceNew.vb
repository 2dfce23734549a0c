' Provides the client for the locking-list service, along with the event-args type its event-based
' form uses. SAM01500StreamingServiceClient forwards the blocking and Begin/End members to its
' ClientBase channel. getLockingListAsync instead hands cached begin, end and completion delegates
' to InvokeAsync. The completion delegate wraps the one-element result array in
' getLockingListCompletedEventArgs before raising getLockingListCompleted, and callers read the
' reply Message from that event's Result property.
Option Strict Off
Option Explicit On

Namespace SAT01000StreamingServiceRef
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class getLockingListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the array produced by OnEndgetLockingList, in which slot 0 is the reply Message.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' RaiseExceptionIfNecessary throws first if the call failed or was cancelled. The cast of
        ''' slot 0 to Message is reached only after a successful call.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class SAM01500StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM01500Front.SAT01000StreamingServiceRef.ISAM01500StreamingService)
        Implements SAM01500Front.SAT01000StreamingServiceRef.ISAM01500StreamingService

        ''' <summary>
        ''' Delegates for the event-based path, created on the first getLockingListAsync call and
        ''' reused afterwards.
        ''' </summary>
        Private onBegingetLockingListDelegate As BeginOperationDelegate
        Private onEndgetLockingListDelegate As EndOperationDelegate
        Private ongetLockingListCompletedDelegate As System.Threading.SendOrPostCallback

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

        Public Event getLockingListCompleted As System.EventHandler(Of getLockingListCompletedEventArgs)

        ''' <summary>
        ''' Returns the raw reply Message, and reading its body is left to the caller.
        ''' </summary>
        Public Function getLockingList() As System.ServiceModel.Channels.Message Implements SAT01000StreamingServiceRef.ISAM01500StreamingService.getLockingList
            Return MyBase.Channel.getLockingList
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BegingetLockingList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAT01000StreamingServiceRef.ISAM01500StreamingService.BegingetLockingList
            Return MyBase.Channel.BegingetLockingList(callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndgetLockingList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAT01000StreamingServiceRef.ISAM01500StreamingService.EndgetLockingList
            Return MyBase.Channel.EndgetLockingList(result)
        End Function

        ''' <summary>
        ''' inValues is ignored because getLockingListAsync passes Nothing as the argument array for
        ''' this parameterless operation.
        ''' </summary>
        Private Function OnBegingetLockingList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetLockingList(callback, asyncState)
        End Function

        ''' <summary>
        ''' Wraps the Message in a one-element array so that getLockingListCompletedEventArgs.Result
        ''' can read it from slot 0.
        ''' </summary>
        Private Function OnEndgetLockingList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetLockingList(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Skips building event args when getLockingListCompletedEvent, the event's backing field,
        ''' is Nothing because no handler is attached.
        ''' </summary>
        Private Sub OngetLockingListCompleted(ByVal state As Object)
            If (Not (Me.getLockingListCompletedEvent) Is Nothing) Then
                Dim e As InvokeAsyncCompletedEventArgs = CType(state, InvokeAsyncCompletedEventArgs)
                RaiseEvent getLockingListCompleted(Me, New getLockingListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Sub getLockingListAsync()
            Me.getLockingListAsync(Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back unchanged as UserState on the event args, so overlapping calls can
        ''' be told apart.
        ''' </summary>
        Public Sub getLockingListAsync(ByVal userState As Object)
            If (Me.onBegingetLockingListDelegate Is Nothing) Then
                Me.onBegingetLockingListDelegate = AddressOf Me.OnBegingetLockingList
            End If

            If (Me.onEndgetLockingListDelegate Is Nothing) Then
                Me.onEndgetLockingListDelegate = AddressOf Me.OnEndgetLockingList
            End If

            If (Me.ongetLockingListCompletedDelegate Is Nothing) Then
                Me.ongetLockingListCompletedDelegate = AddressOf Me.OngetLockingListCompleted
            End If

            ' Nothing stands in for the input list because the operation takes no arguments. The
            ' completion callback runs through the synchronization context captured when this call
            ' starts.
            MyBase.InvokeAsync(Me.onBegingetLockingListDelegate, Nothing, Me.onEndgetLockingListDelegate, Me.ongetLockingListCompletedDelegate, userState)
        End Sub

    End Class

End Namespace
