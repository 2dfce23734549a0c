Namespace GSI00100StreamingServiceRef

    ''' <summary>
    ''' The contract of GSI00100StreamingService: each call answers with a raw message; Dummy names the
    ''' filter types of GSI00100Common.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSI00100StreamingServiceRef.IGSI00100StreamingService")>
    Public Interface IGSI00100StreamingService

        ''' <summary>
        ''' Takes no arguments and answers with a raw Message, so the caller reads the payload from
        ''' the message body itself, and a WCF message body can be read only once. The FaultContract
        ''' lets the service send R_ServiceExceptions as a typed fault, which a caller receives as
        ''' FaultException(Of R_ServiceExceptions) and unpacks through Detail.Exceptions, as the
        ''' list loader in BPT00100 does.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbGroup", ReplyAction:="GetCmbGroup"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions))>
        Function GetCmbGroup() As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' AsyncPattern:=True with the same Action as GetCmbGroup makes WCF treat this Begin/End
        ''' pair as another way to invoke that one operation, not as a separate operation, so the
        ''' two Action strings must stay identical.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="GetCmbGroup", ReplyAction:="GetCmbGroup")>
        Function BeginGetCmbGroup(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ''' <summary>
        ''' Completes the call started by BeginGetCmbGroup and takes the IAsyncResult that Begin
        ''' returned. A service fault surfaces here as an exception, not at Begin.
        ''' </summary>
        Function EndGetCmbGroup(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Same shape as GetCmbGroup: no arguments, a raw Message in reply, and R_ServiceExceptions
        ''' as the declared fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbByField", ReplyAction:="GetCmbByField"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions))>
        Function GetCmbByField() As System.ServiceModel.Channels.Message
        ''' <summary>
        ''' Tied to the synchronous GetCmbByField only through the shared Action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="GetCmbByField", ReplyAction:="GetCmbByField")>
        Function BeginGetCmbByField(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Function EndGetCmbByField(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Same shape again: the reply is a Message the caller must read, and it carries no typed
        ''' result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbUser", ReplyAction:="GetCmbUser"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions))>
        Function GetCmbUser() As System.ServiceModel.Channels.Message
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="GetCmbUser", ReplyAction:="GetCmbUser")>
        Function BeginGetCmbUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Function EndGetCmbUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Takes no arguments either, so whatever narrows the reply cannot travel as a parameter of
        ''' this call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbProgram", ReplyAction:="GetCmbProgram"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions))>
        Function GetCmbProgram() As System.ServiceModel.Channels.Message
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="GetCmbProgram", ReplyAction:="GetCmbProgram")>
        Function BeginGetCmbProgram(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Function EndGetCmbProgram(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Answers with a raw Message like the other operations and declares the same fault type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAuditHistory", ReplyAction:="GetAuditHistory"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions))>
        Function GetAuditHistory() As System.ServiceModel.Channels.Message
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="GetAuditHistory", ReplyAction:="GetAuditHistory")>
        Function BeginGetAuditHistory(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Function EndGetAuditHistory(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' Like GetAuditHistory, it takes no arguments, so whatever selects the rows cannot travel
        ''' as a parameter of this call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAuditHistoryByPK", ReplyAction:="GetAuditHistoryByPK"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions))>
        Function GetAuditHistoryByPK() As System.ServiceModel.Channels.Message
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="GetAuditHistoryByPK", ReplyAction:="GetAuditHistoryByPK")>
        Function BeginGetAuditHistoryByPK(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Function EndGetAuditHistoryByPK(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        ''' <summary>
        ''' The only synchronous operation that takes parameters, and the only one without a
        ''' FaultContract. Without IsOneWay it is still request-reply, so a caller blocks until the
        ''' empty reply arrives.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="Dummy", ReplyAction:="Dummy")>
        Sub Dummy(ByVal poPar As System.Collections.Generic.List(Of GSI00100Common.CmbDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSI00100Common.ParameterDTO))
        ''' <summary>
        ''' The two lists come before the callback and state arguments, as the Begin half of the
        ''' asynchronous pattern requires.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True, Action:="Dummy", ReplyAction:="Dummy")>
        Function BeginDummy(ByVal poPar As System.Collections.Generic.List(Of GSI00100Common.CmbDTO), ByVal poPar2 As System.Collections.Generic.List(Of GSI00100Common.ParameterDTO), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ''' <summary>
        ''' Returns nothing, but it must still be called to finish the exchange and to see any
        ''' failure.
        ''' </summary>
        Sub EndDummy(ByVal result As System.IAsyncResult)

    End Interface

    ''' <summary>A combo item as the screen reads it from the stream (the XML element CmbDTO that the service writes from GSI00100Common's).</summary>
    Public Class CmbDTO
        Public Property CCODE As String
        Public Property CVALUE As String
    End Class

    ''' <summary>The filters as the screen hands them to its grid.</summary>
    Public Class ParameterDTO
        Inherits GSI00100Common.ParameterDTO
    End Class

    ''' <summary>The reply of the asynchronous GetCmbGroup call.</summary>
    Public Class GetCmbGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the operation's outputs in order. For each of these operations, index 0 is the
        ''' reply Message.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Exception and cancellation go to the base class, which Result checks before it reads
        ''' results.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws if the call was cancelled or failed, with the failure wrapped in a
                ' TargetInvocationException, so Result never hands back a reply from a failed
                ' call.
                Me.RaiseExceptionIfNecessary()
                ' Reached only on success, when results must hold the Message at index 0;
                ' otherwise the indexing throws.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous GetCmbByField call.</summary>
    Public Class GetCmbByFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same layout as in GetCmbGroupCompletedEventArgs: index 0 is the reply Message.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Same check as GetCmbGroupCompletedEventArgs.Result: failure or cancellation
                ' throws before the cast.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous GetCmbUser call.</summary>
    Public Class GetCmbUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The state passed to the Begin call comes back here as userState for the base class.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Reading Result after a failed or cancelled GetCmbUser call throws instead of
                ' returning Nothing.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous GetCmbProgram call.</summary>
    Public Class GetCmbProgramCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Same guard: a cancelled or failed GetCmbProgram call throws here before results
                ' is read.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous GetAuditHistory call.</summary>
    Public Class GetAuditHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Exception, cancellation and user state are stored by the base class; only the raw
        ''' outputs are kept here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Failure or cancellation throws before results(0) is read.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>The reply of the asynchronous GetAuditHistoryByPK call.</summary>
    Public Class GetAuditHistoryByPKCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Holds the outputs of GetAuditHistoryByPK the same way as the other completed-event
        ''' classes.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws first if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary()
                ' CType throws InvalidCastException if results(0) holds anything other than a
                ' Message.
                Return CType(Me.results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

End Namespace
