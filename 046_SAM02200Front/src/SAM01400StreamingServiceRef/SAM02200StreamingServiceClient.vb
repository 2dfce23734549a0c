' Wraps a WCF channel for a service that has three parameterless operations (template list,
' program list, record document), each returning a raw System.ServiceModel.Channels.Message. Each
' operation can be called three ways: synchronously, through the Begin/End pair, or event-based
' through the Async method. In the event-based way, the Async method hands three cached delegates
' to ClientBase.InvokeAsync. The OnBegin delegate starts the Begin call, and the OnEnd delegate
' packs the End result into a one-element Object array. The completed callback then reads the
' result, the error, the cancelled flag and the user state, and raises the matching Completed
' event.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel
Namespace SAM01400StreamingServiceRef
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members. Every call ends up on
    ''' MyBase.Channel, which ClientBase creates from the endpoint chosen in the constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM02200StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService)
        Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService
        
        ''' <summary>
        ''' The three delegates of each operation start as Nothing. The first Async call for that
        ''' operation creates them, and later calls reuse them.
        ''' </summary>
        Private onBegingetTemplateListDelegate As BeginOperationDelegate
        
        Private onEndgetTemplateListDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' This callback is passed to InvokeAsync. ClientBase posts it back through the context
        ''' captured when the call started, so the Completed event is raised there instead of on an
        ''' I/O thread.
        ''' </summary>
        Private ongetTemplateListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetProgramListDelegate As BeginOperationDelegate
        
        Private onEndgetProgramListDelegate As EndOperationDelegate
        
        Private ongetProgramListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBegingetRecordDocumentDelegate As BeginOperationDelegate
        
        Private onEndgetRecordDocumentDelegate As EndOperationDelegate
        
        Private ongetRecordDocumentCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the client endpoint configured for the contract. There is no explicit endpoint name
        ''' or address.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The name picks one client endpoint element from the application configuration, together
        ''' with its binding and address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The configured endpoint supplies the binding. The address given here replaces the
        ''' address in the configuration.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely from code, without reading endpoint configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' These events are raised only by the Async methods. The synchronous and Begin/End calls
        ''' never raise them.
        ''' </summary>
        Public Event getTemplateListCompleted As System.EventHandler(Of getTemplateListCompletedEventArgs)
        
        Public Event getProgramListCompleted As System.EventHandler(Of getProgramListCompletedEventArgs)
        
        Public Event getRecordDocumentCompleted As System.EventHandler(Of getRecordDocumentCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives. The returned Message can be read only once, so the
        ''' caller must read or copy its body before it is used again.
        ''' </summary>
        Public Function getTemplateList() As System.ServiceModel.Channels.Message Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.getTemplateList
            Return MyBase.Channel.getTemplateList
        End Function
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides this from IntelliSense by default. The call passes
        ''' straight to the channel, and the caller must later pass the same IAsyncResult to
        ''' EndgetTemplateList.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTemplateList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.BegingetTemplateList
            Return MyBase.Channel.BegingetTemplateList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply Message, or throws any fault or communication error from the call
        ''' started by BegingetTemplateList.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTemplateList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.EndgetTemplateList
            Return MyBase.Channel.EndgetTemplateList(result)
        End Function
        
        ''' <summary>
        ''' inValues is ignored because the operation takes no arguments. InvokeAsync supplies
        ''' callback and asyncState.
        ''' </summary>
        Private Function OnBegingetTemplateList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTemplateList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync expects results as an Object array, so the single Message becomes element 0
        ''' of e.Results. If EndgetTemplateList throws, ClientBase reports the exception through
        ''' e.Error instead.
        ''' </summary>
        Private Function OnEndgetTemplateList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTemplateList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' state is the InvokeAsyncCompletedEventArgs that ClientBase built when the operation
        ''' finished.
        ''' </summary>
        Private Sub OngetTemplateListCompleted(ByVal state As Object)
            ' getTemplateListCompletedEvent is the hidden backing field of the event. It is
            ' Nothing when no handler is attached, and then the result is dropped without being
            ' raised.
            If (Not (Me.getTemplateListCompletedEvent) Is Nothing) Then
                ' The cast cannot fail here because ClientBase always posts this type to the
                ' completed callback.
                Dim e As System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService).InvokeAsyncCompletedEventArgs)
                ' The Message in e.Results(0) and the other fields move into the typed event
                ' arguments. For example, a failed call arrives here with e.Error set and is
                ' handed on in the same way.
                RaiseEvent getTemplateListCompleted(Me, New getTemplateListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as the user state, so handlers cannot tell overlapping calls apart by
        ''' UserState.
        ''' </summary>
        Public Overloads Sub getTemplateListAsync()
            Me.getTemplateListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' All three delegates must exist before InvokeAsync, which needs the begin, end and
        ''' completed steps together. The Nothing checks make sure each one is created only once per
        ''' client instance.
        ''' </summary>
        Public Overloads Sub getTemplateListAsync(ByVal userState As Object)
            If (Me.onBegingetTemplateListDelegate Is Nothing) Then
                Me.onBegingetTemplateListDelegate = AddressOf Me.OnBegingetTemplateList
            End If
            If (Me.onEndgetTemplateListDelegate Is Nothing) Then
                Me.onEndgetTemplateListDelegate = AddressOf Me.OnEndgetTemplateList
            End If
            If (Me.ongetTemplateListCompletedDelegate Is Nothing) Then
                Me.ongetTemplateListCompletedDelegate = AddressOf Me.OngetTemplateListCompleted
            End If
            ' The second argument is Nothing because the operation has no input values to pass to
            ' OnBegingetTemplateList. userState flows through to e.UserState in the Completed
            ' event.
            MyBase.InvokeAsync(Me.onBegingetTemplateListDelegate, Nothing, Me.onEndgetTemplateListDelegate, Me.ongetTemplateListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Same blocking pattern as getTemplateList. The Message is returned unread and can be
        ''' consumed once.
        ''' </summary>
        Public Function getProgramList() As System.ServiceModel.Channels.Message Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.getProgramList
            Return MyBase.Channel.getProgramList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetProgramList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.BegingetProgramList
            Return MyBase.Channel.BegingetProgramList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetProgramList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.EndgetProgramList
            Return MyBase.Channel.EndgetProgramList(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues and passes on only the callback and state that InvokeAsync supplies.
        ''' </summary>
        Private Function OnBegingetProgramList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetProgramList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the Message so that it appears as e.Results(0) in OngetProgramListCompleted.
        ''' </summary>
        Private Function OnEndgetProgramList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetProgramList(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs on the posted context. It does nothing when no handler is subscribed to
        ''' getProgramListCompleted.
        ''' </summary>
        Private Sub OngetProgramListCompleted(ByVal state As Object)
            If (Not (Me.getProgramListCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getProgramListCompleted(Me, New getProgramListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getProgramListAsync()
            Me.getProgramListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the program-list delegates once, then hands them to ClientBase.InvokeAsync
        ''' together with the caller's state.
        ''' </summary>
        Public Overloads Sub getProgramListAsync(ByVal userState As Object)
            If (Me.onBegingetProgramListDelegate Is Nothing) Then
                Me.onBegingetProgramListDelegate = AddressOf Me.OnBegingetProgramList
            End If
            If (Me.onEndgetProgramListDelegate Is Nothing) Then
                Me.onEndgetProgramListDelegate = AddressOf Me.OnEndgetProgramList
            End If
            If (Me.ongetProgramListCompletedDelegate Is Nothing) Then
                Me.ongetProgramListCompletedDelegate = AddressOf Me.OngetProgramListCompleted
            End If
            ' Returns at once. The outcome, including any error, arrives only through
            ' getProgramListCompleted.
            MyBase.InvokeAsync(Me.onBegingetProgramListDelegate, Nothing, Me.onEndgetProgramListDelegate, Me.ongetProgramListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous call for the record document. The caller owns the returned Message and reads
        ''' it once.
        ''' </summary>
        Public Function getRecordDocument() As System.ServiceModel.Channels.Message Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.getRecordDocument
            Return MyBase.Channel.getRecordDocument
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetRecordDocument(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.BegingetRecordDocument
            Return MyBase.Channel.BegingetRecordDocument(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetRecordDocument(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService.EndgetRecordDocument
            Return MyBase.Channel.EndgetRecordDocument(result)
        End Function
        
        ''' <summary>
        ''' Adapter with the shape InvokeAsync needs. The unused inValues parameter is always
        ''' Nothing for this call.
        ''' </summary>
        Private Function OnBegingetRecordDocument(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetRecordDocument(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Turns the single Message result into the one-element array that ClientBase stores in
        ''' e.Results.
        ''' </summary>
        Private Function OnEndgetRecordDocument(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetRecordDocument(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Converts the generic completion data into getRecordDocumentCompletedEventArgs, but only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OngetRecordDocumentCompleted(ByVal state As Object)
            If (Not (Me.getRecordDocumentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02200Front.SAM01400StreamingServiceRef.ISAM02200StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getRecordDocumentCompleted(Me, New getRecordDocumentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getRecordDocumentAsync()
            Me.getRecordDocumentAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy delegate setup as the other two Async methods, using this
        ''' operation's own three fields.
        ''' </summary>
        Public Overloads Sub getRecordDocumentAsync(ByVal userState As Object)
            If (Me.onBegingetRecordDocumentDelegate Is Nothing) Then
                Me.onBegingetRecordDocumentDelegate = AddressOf Me.OnBegingetRecordDocument
            End If
            If (Me.onEndgetRecordDocumentDelegate Is Nothing) Then
                Me.onEndgetRecordDocumentDelegate = AddressOf Me.OnEndgetRecordDocument
            End If
            If (Me.ongetRecordDocumentCompletedDelegate Is Nothing) Then
                Me.ongetRecordDocumentCompletedDelegate = AddressOf Me.OngetRecordDocumentCompleted
            End If
            ' The caller's userState comes back unchanged in getRecordDocumentCompleted, which is
            ' how a handler can match a reply to its request.
            MyBase.InvokeAsync(Me.onBegingetRecordDocumentDelegate, Nothing, Me.onEndgetRecordDocumentDelegate, Me.ongetRecordDocumentCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
