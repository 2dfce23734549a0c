' Calls a SOAP service's HelloWorld operation from the client side in three ways: a blocking call,
' a Begin/End asynchronous pair, and an event-based form. Every form ends at the base class's
' channel, which carries the request. The private On helpers adapt the Begin/End pair to the
' delegate shapes that the event-based path uses. The completion handler then turns the finished
' call into a HelloWorldCompleted event.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.ServiceModel

Namespace WS_GetPropertyRef
    
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' Blocks until the channel returns the service's string reply.
        ''' </summary>
        Public Function HelloWorld() As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.HelloWorld
            Return MyBase.Channel.HelloWorld()
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginHelloWorld(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.BeginHelloWorld
            Return MyBase.Channel.BeginHelloWorld(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndHelloWorld(ByVal result As System.IAsyncResult) As String Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap.EndHelloWorld
            ' The result passed here must be the IAsyncResult returned by the matching
            ' BeginHelloWorld call.
            Return MyBase.Channel.EndHelloWorld(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no arguments, so only the callback and
        ''' state are passed on.
        ''' </summary>
        Private Function OnBeginHelloWorld(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginHelloWorld(callback, asyncState)
        End Function
        
        Private Function OnEndHelloWorld(ByVal result As System.IAsyncResult) As Object()
            Dim retval As String = Me.EndHelloWorld(result)
            ' Wraps the single string in a one-element array, which reaches handlers as e.Results.
            Return New Object() {retval}
        End Function
        
        Private Sub OnHelloWorldCompleted(ByVal state As Object)
            ' The event is skipped when no handler is attached. The CType cast throws if state is
            ' not the base class's InvokeAsyncCompletedEventArgs.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent HelloWorldCompleted(Me, New BPM00100Front.WS_GetPropertyRef.HelloWorldCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
    End Class
    
End Namespace
