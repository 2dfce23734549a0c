Namespace GSM01300StreamingServiceRef
    ''' <summary>Result of getCoaTypeAsync: the reply message is element 0 of the results.</summary>
    Public Class getCoaTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' ReadOnly fixes the array reference once the constructor has run. The elements can still
        ''' change through anyone holding the same array, because assigning an array does not copy
        ''' it.
        ''' </summary>
        Private ReadOnly results() As Object

        ''' <summary>
        ''' The base constructor stores exception, cancelled and userState. The results array is
        ''' kept as given, with no check on its length or contents.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Result
                ' is therefore readable only after a successful call.
                RaiseExceptionIfNecessary()
                ' CType on an Object returns a Message in element 0 as it is and gives Nothing for
                ' Nothing. Any other type raises InvalidCastException.
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>Result of getBsIsAsync: the reply message is element 0 of the results.</summary>
    Public Class getBsIsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same layout as getCoaTypeCompletedEventArgs; only the operation it reports differs.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                ' Because the check comes first, a failed call reports its own error instead of
                ' whatever indexing the results array would throw.
                RaiseExceptionIfNecessary()
                ' Each read of Result returns the same Message object. A WCF message body can be
                ' consumed only once, so read it into data a single time and keep that data.
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>Result of getDbCrAsync: the reply message is element 0 of the results.</summary>
    Public Class getDbCrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same layout again, and this class holds no logic of its own beyond the shared unwrap.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>Result of getCoaListAsync: the reply message is element 0 of the results.</summary>
    Public Class getCoaListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>Result of getAvailableListAsync: the reply message is element 0 of the results.</summary>
    Public Class getAvailableListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' All seven classes in this namespace repeat the same unwrap and share no base beyond
        ''' AsyncCompletedEventArgs. A change to how replies are taken out has to be made in each
        ''' one.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>Result of getSelectedListAsync: the reply message is element 0 of the results.</summary>
    Public Class getSelectedListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' An empty results array makes this property throw IndexOutOfRangeException rather than
        ''' return Nothing.
        ''' </summary>
        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>Result of getReportAsync: the reply message is element 0 of the results.</summary>
    Public Class getReportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Nothing here interprets the Message body; turning it into rows is left entirely to the
        ''' caller.
        ''' </summary>
        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                RaiseExceptionIfNecessary()
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
