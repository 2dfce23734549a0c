' Event-argument types that carry the outcome of four asynchronous operations whose reply is a raw
' WCF Message. Each type keeps the object array handed over when its call completes. Its Result
' property first calls RaiseExceptionIfNecessary, which rethrows any recorded error or
' cancellation, and then returns the array's first element as a Message.
Option Strict On
Option Explicit On


Namespace BPM00100StreamingServiceRef
    
    ''' <summary>
    ''' Completion data for GET_PROPERTY_LIST; the three classes that follow repeat this structure
    ''' unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GET_PROPERTY_LISTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept exactly as passed in; Result reads only index 0.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws if the operation failed or was cancelled, so failed calls never reach the array
        ''' read. Otherwise it returns the same Message object on every access, and a Message body
        ''' can be read only once.
        ''' </summary>
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetList_BPM_PROPERTY_USER, built the same way as
    ''' GET_PROPERTY_LISTCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetList_BPM_PROPERTY_USERCompletedEventArgs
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
    ''' Completion data for GetCmbUser; Result throws instead of returning Nothing when the call
    ''' failed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetCmbUserCompletedEventArgs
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
    ''' Completion data for GetCmbLanguage; handlers should check Error or Cancelled before reading
    ''' Result to avoid the rethrow.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetCmbLanguageCompletedEventArgs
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
