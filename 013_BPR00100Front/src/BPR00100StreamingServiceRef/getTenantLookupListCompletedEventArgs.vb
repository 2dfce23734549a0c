' Wraps the finish of an asynchronous getTenantLookupList call: the base class keeps the error,
' cancellation flag and caller state, and Result hands back the reply as a WCF Message.
Option Strict On
Option Explicit On

Namespace BPR00100StreamingServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getTenantLookupListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' A recorded failure or cancellation is raised here, before the reply array is
                ' touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
End Namespace
