Namespace GSI00200StreamingServiceRef

    ''' <summary>The reply of the asynchronous getListCombo call.</summary>
    Public Class getListComboCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the reply values as the caller hands them in; only the first one is read.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' After a failed or cancelled call this throws instead of returning, so the first
                ' reply value is cast only on success.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

End Namespace
