' Holds the completion arguments for six asynchronous service calls: each class takes the raw
' results array together with the error, cancel flag and user state, and exposes the first result
' with its type applied. Four of the calls return a BPT00200DTO and two return a Boolean. Result
' should be read only when Error is Nothing and Cancelled is False, because it throws otherwise.
Namespace BPT00200ServiceRef

<System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
<System.Diagnostics.DebuggerStepThrough()>
Public Class Svc_R_GetRecordCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Keeps the returned values in call order; only element 0 is read.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Passes the error, cancel flag and user state to AsyncCompletedEventArgs, which exposes them
    ''' as Error, Cancelled and UserState; the array reference is stored as given, not copied.
    ''' </summary>
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As BPT00200DTO
        Get
            ' Throws a TargetInvocationException wrapping Error if the call failed, or an
            ' InvalidOperationException if it was cancelled, so the cast below only runs on
            ' success.
            MyBase.RaiseExceptionIfNecessary()
            ' CType throws InvalidCastException if element 0 is not a BPT00200DTO; a Nothing
            ' element gives Nothing.
            Return CType(Me.results(0), BPT00200DTO)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
<System.Diagnostics.DebuggerStepThrough()>
Public Class Svc_R_SaveCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As BPT00200DTO
        Get
            MyBase.RaiseExceptionIfNecessary()
            ' Same check-then-cast as Svc_R_GetRecordCompletedEventArgs.Result.
            Return CType(Me.results(0), BPT00200DTO)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
<System.Diagnostics.DebuggerStepThrough()>
Public Class getDefaultTermConditionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As BPT00200DTO
        Get
            MyBase.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), BPT00200DTO)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
<System.Diagnostics.DebuggerStepThrough()>
Public Class getReferenceNoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As BPT00200DTO
        Get
            MyBase.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), BPT00200DTO)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
Public Class getEnableApproveRejectCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            MyBase.RaiseExceptionIfNecessary()
            ' For the two Boolean calls, CType unboxes element 0; a Nothing element converts to
            ' False, so a missing value reads the same as a real False.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThrough()>
<System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
Public Class checkEditFromTenantAppsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            MyBase.RaiseExceptionIfNecessary()
            ' As above, a Nothing element is returned as False.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

End Namespace
