Namespace GSI01100StreamingServiceRef

    ''' <summary>The reply of the asynchronous getComboList call.</summary>
    Public Class getComboListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Not ReadOnly, but only the constructor assigns it, and element 0 is the only slot that
        ''' is read.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws first if the call failed or was cancelled, so the cast below runs only
                ' for a call that completed.
                Me.RaiseExceptionIfNecessary()
                ' The first result is returned without copying. A WCF message body can be read
                ' once only, so callers should consume it a single time.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous getLogByModule call.</summary>
    Public Class getLogByModuleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Identical layout to getComboListCompletedEventArgs; only the operation differs.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous getLogByReference call.</summary>
    Public Class getLogByReferenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' An empty or missing results array makes the next line throw instead of returning
                ' Nothing.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

End Namespace

Namespace GSI01100ServiceRef

    ''' <summary>
    ''' The client of the regular GSI01100 service, which the screen creates and does not call.
    ''' </summary>
    Public Class GSI01100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IGSI01100Service)

        ''' <summary>
        ''' Only the base constructor is forwarded, and the class implements no interface members,
        ''' so it offers nothing beyond what ClientBase itself provides.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
    End Class

End Namespace
