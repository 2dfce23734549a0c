' Holds the completion payloads for the event-based calls of the SAM01100 streaming service: menu
' list, menu program list, program list and program button. Each args class stores the object
' array from the call's end step, and its Result returns slot 0 as a WCF Message. Result first
' rethrows the call's error, or signals cancellation, so the Message is handed out only after
' success. Each read of Result returns the same Message object, so its body can be consumed only
' once across all readers.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace SAM01100StreamingServiceRef
    
    ''' <summary>
    ''' Delivers the getMenuList reply. Result is the raw Message, so the caller must read and
    ''' deserialize the body itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getMenuListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws a wrapped Error or a cancellation InvalidOperationException before slot 0
                ' is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Follows the same pattern for getMenuProgramList, with the reply Message in slot 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getMenuProgramListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Follows the same pattern for getProgramList, with the reply Message in slot 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getProgramListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Follows the same pattern for getProgramButton. Handlers should check Error and Cancelled
    ''' before reading Result, or catch its exception.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getProgramButtonCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
