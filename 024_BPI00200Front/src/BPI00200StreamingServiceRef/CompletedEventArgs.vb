Namespace BPI00200StreamingServiceRef

    ''' <summary>The reply of the asynchronous GetCmbProperty call.</summary>
    Public Class GetCmbPropertyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the operation's outputs; the reply Message is element 0.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference, not copied.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled, so a
                ' handler should check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary()
                ' A WCF Message can be read only once, so the list must be extracted from it in
                ' one pass.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous GenerateInquiry call.</summary>
    Public Class GenerateInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same pattern as GetCmbPropertyCompletedEventArgs: the reply Message is element 0.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws on a failed or cancelled call before the cast is reached.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous GetCmbTransactionType call.</summary>
    Public Class GetCmbTransactionTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same pattern as GetCmbPropertyCompletedEventArgs, for GetCmbTransactionType.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws on a failed or cancelled call before the cast is reached.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous getTenantList call.</summary>
    Public Class getTenantListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same pattern again, for getTenantList.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws on a failed or cancelled call before the cast is reached.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

End Namespace
