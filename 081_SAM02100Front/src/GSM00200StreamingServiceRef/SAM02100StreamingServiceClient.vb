' Wraps a service channel that exposes two parameterless operations, getTemplateList and
' getViewTemplate, each returning a raw System.ServiceModel.Channels.Message. Each operation can
' be called three ways. The synchronous method and the Begin/End pair forward straight to the
' channel. The event-based Async method hands three delegates to ClientBase.InvokeAsync, which
' calls the OnBegin wrapper, then the OnEnd wrapper, and then the completion callback that raises
' the matching Completed event. The six delegate fields are per-instance state, built on the first
' Async call and reused by later ones.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace GSM00200StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SAM02100StreamingServiceClient
        Inherits System.ServiceModel.ClientBase(Of SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService)
        Implements SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService
        
        ''' <summary>
        ''' Cached handlers for the event-based getTemplateList call, all left Nothing until
        ''' getTemplateListAsync first runs.
        ''' </summary>
        Private onBegingetTemplateListDelegate As BeginOperationDelegate
        
        Private onEndgetTemplateListDelegate As EndOperationDelegate
        
        Private ongetTemplateListCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Counterparts of the three getTemplateList fields above, used only by
        ''' getViewTemplateAsync.
        ''' </summary>
        Private onBegingetViewTemplateDelegate As BeginOperationDelegate
        
        Private onEndgetViewTemplateDelegate As EndOperationDelegate
        
        Private ongetViewTemplateCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The overloads pass straight to ClientBase. A configuration name selects a named client
        ''' endpoint from the application configuration, and a string or EndpointAddress replaces
        ''' that endpoint's address.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the channel from an explicit binding and address, so no endpoint entry in the
        ''' configuration file is needed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Event getTemplateListCompleted As System.EventHandler(Of getTemplateListCompletedEventArgs)
        
        Public Event getViewTemplateCompleted As System.EventHandler(Of getViewTemplateCompletedEventArgs)
        
        ''' <summary>
        ''' Blocks until the reply arrives and returns the Message unchanged, so the caller is
        ''' responsible for reading its body, which a Message allows only once.
        ''' </summary>
        Public Function getTemplateList() As System.ServiceModel.Channels.Message Implements SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService.getTemplateList
            Return MyBase.Channel.getTemplateList
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetTemplateList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService.BegingetTemplateList
            ' Starts the call on the channel; the IAsyncResult it returns must later be passed to
            ' EndgetTemplateList to obtain the reply.
            Return MyBase.Channel.BegingetTemplateList(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetTemplateList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService.EndgetTemplateList
            Return MyBase.Channel.EndgetTemplateList(result)
        End Function
        
        ''' <summary>
        ''' Matches the BeginOperationDelegate signature. inValues is ignored because the operation
        ''' takes no arguments, and getTemplateListAsync passes Nothing for it.
        ''' </summary>
        Private Function OnBegingetTemplateList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetTemplateList(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' InvokeAsync expects the results as an object array, so the single reply is placed at
        ''' index 0, where getTemplateListCompletedEventArgs reads it from.
        ''' </summary>
        Private Function OnEndgetTemplateList(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetTemplateList(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetTemplateListCompleted(ByVal state As Object)
            ' With no subscribers the event arguments are never built.
            If (Not (Me.getTemplateListCompletedEvent) Is Nothing) Then
                ' state is the completion record that InvokeAsync hands to the SendOrPostCallback,
                ' carrying the OnEnd array, any exception, the cancel flag and the caller's
                ' userState.
                Dim e As System.ServiceModel.ClientBase(Of SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService).InvokeAsyncCompletedEventArgs)
                ' Error, Cancelled and UserState are copied unchanged, so a failed call still
                ' raises the event and subscribers must check Error before using the result.
                RaiseEvent getTemplateListCompleted(Me, New getTemplateListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as passing Nothing as userState.
        ''' </summary>
        Public Overloads Sub getTemplateListAsync()
            Me.getTemplateListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Each delegate is created once per client instance and reused. userState travels
        ''' untouched to the Completed event, which lets a caller tell several concurrent requests
        ''' apart.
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
            ' Nothing is the empty argument list that OnBegingetTemplateList receives as inValues.
            MyBase.InvokeAsync(Me.onBegingetTemplateListDelegate, Nothing, Me.onEndgetTemplateListDelegate, Me.ongetTemplateListCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Synchronous form of the second operation; like getTemplateList it returns the raw
        ''' Message for the caller to consume.
        ''' </summary>
        Public Function getViewTemplate() As System.ServiceModel.Channels.Message Implements SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService.getViewTemplate
            Return MyBase.Channel.getViewTemplate
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetViewTemplate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService.BegingetViewTemplate
            Return MyBase.Channel.BegingetViewTemplate(callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetViewTemplate(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService.EndgetViewTemplate
            Return MyBase.Channel.EndgetViewTemplate(result)
        End Function
        
        ''' <summary>
        ''' Ignores inValues for the same reason as OnBegingetTemplateList, since getViewTemplate
        ''' has no arguments.
        ''' </summary>
        Private Function OnBegingetViewTemplate(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BegingetViewTemplate(callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Puts the reply at index 0 of the results array for getViewTemplateCompletedEventArgs.
        ''' </summary>
        Private Function OnEndgetViewTemplate(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetViewTemplate(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OngetViewTemplateCompleted(ByVal state As Object)
            ' The event is raised only when a handler is attached, and the state argument carries
            ' the same fields as in OngetTemplateListCompleted.
            If (Not (Me.getViewTemplateCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM02100Front.GSM00200StreamingServiceRef.ISAM02100StreamingService).InvokeAsyncCompletedEventArgs)
                RaiseEvent getViewTemplateCompleted(Me, New getViewTemplateCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Overloads Sub getViewTemplateAsync()
            Me.getViewTemplateAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds and caches this operation's three delegates on first use, exactly as
        ''' getTemplateListAsync does with its own fields.
        ''' </summary>
        Public Overloads Sub getViewTemplateAsync(ByVal userState As Object)
            If (Me.onBegingetViewTemplateDelegate Is Nothing) Then
                Me.onBegingetViewTemplateDelegate = AddressOf Me.OnBegingetViewTemplate
            End If
            If (Me.onEndgetViewTemplateDelegate Is Nothing) Then
                Me.onEndgetViewTemplateDelegate = AddressOf Me.OnEndgetViewTemplate
            End If
            If (Me.ongetViewTemplateCompletedDelegate Is Nothing) Then
                Me.ongetViewTemplateCompletedDelegate = AddressOf Me.OngetViewTemplateCompleted
            End If
            ' Starts the call, after which completion flows through OnEndgetViewTemplate and then
            ' OngetViewTemplateCompleted.
            MyBase.InvokeAsync(Me.onBegingetViewTemplateDelegate, Nothing, Me.onEndgetViewTemplateDelegate, Me.ongetViewTemplateCompletedDelegate, userState)
        End Sub
        
    End Class
End Namespace
