Namespace GSM01100StreamingServiceRef
    ''' <summary>Result of GetCmbModuleAsync: the reply message is element 0 of the results.</summary>
    Public Class GetCmbModuleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the array that was passed in, not a copy, so a later change to that array by its
        ''' owner shows through Result.
        ''' </summary>
        Private ReadOnly results() As Object

        ''' <summary>
        ''' exception and cancelled go to AsyncCompletedEventArgs, which exposes them as Error and
        ''' Cancelled.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                ' A cancelled call throws InvalidOperationException here, and a failed one throws
                ' TargetInvocationException wrapping Error. In either case results(0) is never
                ' read.
                RaiseExceptionIfNecessary()
                ' Every read returns the same Message object, and a WCF message body can be
                ' consumed only once, so read Result once and pass the message on.
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>Result of GetTransactionListAsync: the reply message is element 0 of the results.</summary>
    Public Class GetTransactionListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                ' As in GetCmbModuleCompletedEventArgs, a cancelled or failed call throws here
                ' before results is touched.
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>Result of GetCmbPropertyAsync: the reply message is element 0 of the results.</summary>
    Public Class GetCmbPropertyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                ' A cancelled or failed call throws before the cast, so a Message is returned only
                ' after success.
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
