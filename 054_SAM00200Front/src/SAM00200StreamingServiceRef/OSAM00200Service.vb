' Client-side WCF proxies for two service contracts. The streaming contract has one operation,
' getLOBList, which returns a raw Message. The record contract sends and returns SAM00200DTO
' objects for get, save and delete, and also has a Boolean checkLOB lookup. Every operation has a
' blocking form and a Begin/End pair that share its Action. SAM00200StreamingServiceClient
' forwards each call to ClientBase.Channel. Its event-based getLOBListAsync passes three cached
' delegates to InvokeAsync, which calls Begin, then End, then posts the completion that raises
' getLOBListCompleted.
Imports System.Runtime.Serialization
Imports R_Common
Imports R_ServiceClientLib
Imports R_ServiceProviderHelper
Imports R_StreamingServiceClientLib

Namespace SAM00200StreamingServiceRef
''' <summary>
''' The Action values here are the bare word getLOBList rather than a namespaced URI, so the service
''' side must declare exactly the same Action and ReplyAction strings.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM00200StreamingServiceRef.ISAM00200StreamingService")>  _
Public Interface ISAM00200StreamingService
    
    ''' <summary>
    ''' The result is an untyped Message, so the caller reads and deserializes the body itself, and
    ''' a WCF Message body can be read only once. A server-side failure arrives as an
    ''' R_ServiceExceptions fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="getLOBList", ReplyAction:="getLOBList"),  _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM00200StreamingService/getLOBListR_ServiceExceptionsFa"& _ 
        "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
    Function getLOBList() As System.ServiceModel.Channels.Message
    
    ''' <summary>
    ''' The asynchronous half of getLOBList. AsyncPattern:=true and the shared Action make WCF treat
    ''' this Begin/End pair and the synchronous method as the same wire operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getLOBList", ReplyAction:="getLOBList")>  _
    Function BegingetLOBList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    ''' <summary>
    ''' Takes the IAsyncResult that BegingetLOBList returned. It gives back the Message, and any
    ''' fault or communication error from the call is thrown here.
    ''' </summary>
    Function EndgetLOBList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
End Interface

''' <summary>
''' Each public operation forwards to MyBase.Channel. The private On* members adapt the Begin/End
''' pair to the delegate shapes that ClientBase.InvokeAsync expects.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
Public Class SAM00200StreamingServiceClient
    Inherits System.ServiceModel.ClientBase(Of SAM00200Front.SAM00200StreamingServiceRef.ISAM00200StreamingService)
    Implements SAM00200Front.SAM00200StreamingServiceRef.ISAM00200StreamingService

    ''' <summary>
    ''' Subscribers read the Message from the event args. Because it is raised through InvokeAsync's
    ''' posted callback, it runs on the synchronization context that was current when
    ''' getLOBListAsync was called.
    ''' </summary>
    Public Event getLOBListCompleted As System.EventHandler(Of getLOBListCompletedEventArgs)

    ''' <summary>
    ''' This field and the two below start as Nothing. getLOBListAsync fills them on first use and
    ''' reuses them on every later call.
    ''' </summary>
    Private onBegingetLOBListDelegate As BeginOperationDelegate

    Private onEndgetLOBListDelegate As EndOperationDelegate

    Private ongetLOBListCompletedDelegate As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' The parameterless form lets ClientBase choose the endpoint from configuration by the
    ''' contract name ISAM00200StreamingService. The other constructors name the endpoint or supply
    ''' the binding and address directly.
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

    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub

    ''' <summary>
    ''' Blocks the calling thread until the reply Message arrives.
    ''' </summary>
    Public Function getLOBList() As System.ServiceModel.Channels.Message Implements SAM00200Front.SAM00200StreamingServiceRef.ISAM00200StreamingService.getLOBList
        Return MyBase.Channel.getLOBList
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function BegingetLOBList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements SAM00200Front.SAM00200StreamingServiceRef.ISAM00200StreamingService.BegingetLOBList
        Return MyBase.Channel.BegingetLOBList(callback, asyncState)
    End Function

    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Function EndgetLOBList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message Implements SAM00200Front.SAM00200StreamingServiceRef.ISAM00200StreamingService.EndgetLOBList
        Return MyBase.Channel.EndgetLOBList(result)
    End Function

    ''' <summary>
    ''' inValues is ignored because getLOBList takes no arguments, and getLOBListAsync passes
    ''' Nothing for it.
    ''' </summary>
    Private Function OnBegingetLOBList(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BegingetLOBList(callback, asyncState)
    End Function

    ''' <summary>
    ''' Wraps the Message in a one-element array, so e.Results(0) in OngetLOBListCompleted holds
    ''' that Message.
    ''' </summary>
    Private Function OnEndgetLOBList(ByVal result As System.IAsyncResult) As Object()
        Dim retVal As System.ServiceModel.Channels.Message = Me.EndgetLOBList(result)
        Return New Object() {retVal}
    End Function

    Private Sub OngetLOBListCompleted(ByVal state As Object)
        ' getLOBListCompletedEvent is the backing delegate field of the event. When nothing has
        ' subscribed it is Nothing, and the completion is dropped without building event args.
        If (Not (Me.getLOBListCompletedEvent) Is Nothing) Then
            ' state is the InvokeAsyncCompletedEventArgs that ClientBase builds. It holds the
            ' array from OnEndgetLOBList or the Error thrown by EndgetLOBList.
            Dim e As System.ServiceModel.ClientBase(Of SAM00200Front.SAM00200StreamingServiceRef.ISAM00200StreamingService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of SAM00200Front.SAM00200StreamingServiceRef.ISAM00200StreamingService).InvokeAsyncCompletedEventArgs)
            RaiseEvent getLOBListCompleted(Me, New getLOBListCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
        End If
    End Sub

    Public Overloads Sub getLOBListAsync()
        ' Passes Nothing as userState, so completions from overlapping calls cannot be told apart
        ' through UserState.
        Me.getLOBListAsync(Nothing)
    End Sub

    Public Overloads Sub getLOBListAsync(ByVal userState As Object)
        If (Me.onBegingetLOBListDelegate Is Nothing) Then
            Me.onBegingetLOBListDelegate = AddressOf Me.OnBegingetLOBList
        End If
        If (Me.onEndgetLOBListDelegate Is Nothing) Then
            Me.onEndgetLOBListDelegate = AddressOf Me.OnEndgetLOBList
        End If
        If (Me.ongetLOBListCompletedDelegate Is Nothing) Then
            Me.ongetLOBListCompletedDelegate = AddressOf Me.OngetLOBListCompleted
        End If
        ' The order is OnBegingetLOBList, then OnEndgetLOBList when the reply arrives, then
        ' OngetLOBListCompleted posted back to the caller's context. userState travels through
        ' unchanged to e.UserState.
        MyBase.InvokeAsync(Me.onBegingetLOBListDelegate, Nothing, Me.onEndgetLOBListDelegate, Me.ongetLOBListCompletedDelegate, userState)
    End Sub
End Class
End Namespace

Namespace SAM00200ServiceRef
''' <summary>
''' The first three operations carry Actions under R_IServicebaseOf_SAM00200DTO, while checkLOB is
''' under ISAM00200Service, so the service side must expose both sets of Actions on one endpoint.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM00200ServiceRef.ISAM00200Service")> _
Public Interface ISAM00200Service

    ''' <summary>
    ''' Sends a SAM00200DTO and receives a SAM00200DTO back. A server error arrives as an
    ''' R_ServiceExceptions fault instead of a return value.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_GetRecordResponse"), _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_GetRecordR_Servic" & _
        "eExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
    Function Svc_R_GetRecord(ByVal poEntity As SAM00200DTO) As SAM00200DTO

    ''' <summary>
    ''' The asynchronous pair matches on the same Action as Svc_R_GetRecord. The DTO is supplied at
    ''' Begin time and the result is collected from EndSvc_R_GetRecord.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_GetRecordResponse")> _
    Function BeginSvc_R_GetRecord(ByVal poEntity As SAM00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM00200DTO

    ''' <summary>
    ''' poCRUDMode is an R_Common.eCRUDMode value passed alongside the entity, and the saved
    ''' SAM00200DTO is returned.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_SaveResponse"), _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_SaveR_ServiceExceptio" & _
        "nsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
    Function Svc_R_Save(ByVal poEntity As SAM00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM00200DTO

    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_SaveResponse")> _
    Function BeginSvc_R_Save(ByVal poEntity As SAM00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM00200DTO

    ''' <summary>
    ''' Has no return value, but it sets a ReplyAction, so the caller still waits for the reply and
    ''' can receive the R_ServiceExceptions fault.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_DeleteResponse"), _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_DeleteR_ServiceExcept" & _
        "ionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
    Sub Svc_R_Delete(ByVal poEntity As SAM00200DTO)

    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM00200DTO/Svc_R_DeleteResponse")> _
    Function BeginSvc_R_Delete(ByVal poEntity As SAM00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    ''' <summary>
    ''' Returns nothing; any fault from the delete surfaces when this method is called.
    ''' </summary>
    Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)

    ''' <summary>
    ''' Sends a single string code and receives a Boolean. Unlike the three DTO operations, it is
    ''' declared directly under ISAM00200Service.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM00200Service/checkLOB", ReplyAction:="http://tempuri.org/ISAM00200Service/checkLOBResponse"), _
     System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM00200Service/checkLOBR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")> _
    Function checkLOB(ByVal pcLOBCode As String) As Boolean

    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM00200Service/checkLOB", ReplyAction:="http://tempuri.org/ISAM00200Service/checkLOBResponse")> _
    Function BegincheckLOB(ByVal pcLOBCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult

    Function EndcheckLOB(ByVal result As System.IAsyncResult) As Boolean

End Interface

End Namespace
