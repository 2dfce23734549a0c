Namespace SAM02700StreamingServiceRef
    ''' <summary>
    ''' Result of GetDataAsync: the reply message is element 0 of the results.
    ''' </summary>
    Public Class GetDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Hands the reply of an asynchronous GetData call to event handlers. The constructor
        ''' stores the results array, and Result checks the error and cancel state before it casts
        ''' element 0 to a Message.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                ' Throws if the call failed or was cancelled, so results is never read in those
                ' cases.
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
