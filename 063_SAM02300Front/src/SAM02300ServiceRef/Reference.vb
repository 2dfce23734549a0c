Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace SAM02300ServiceRef
    ''' <summary>
    ''' A generated report as the service sends it: the serialized fields of SAM02300Back.SAM02300DTO.
    ''' </summary>
    <DataContract(Name:="SAM02300DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02300Back"), Serializable()>
    Partial Public Class SAM02300DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' No Name is given, so each wire element is named exactly as its property, leading
        ''' underscore included. Because IsRequired is True, a reply that lacks any one of these
        ''' elements fails to deserialize.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CREPORT_GUID As String
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        <DataMember(IsRequired:=True)> Public Property _CPROGRAM_ID As String
        <DataMember(IsRequired:=True)> Public Property _CPROGRAM_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CREPORT_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CREPORT_EXTENSION As String
        ''' <summary>
        ''' The status travels as a plain Integer. The meaning of its values is settled on the
        ''' service side.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _IREPORT_STATUS As Integer
        ''' <summary>
        ''' The element must be present, but as a nullable Date it may arrive as nil and come back
        ''' as Nothing.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DREPORT_PROCESS_DATE As Date?
        ''' <summary>
        ''' The report file travels inside the DTO as a byte array, so the whole file is held in
        ''' memory on both ends.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _OREPORT_FILE As Byte()
    End Class

    ''' <summary>
    ''' WCF client of SAM02300Service; each call goes to the channel that ClientBase opens on first use.
    ''' </summary>
    Partial Public Class SAM02300ServiceClient
        Inherits ClientBase(Of ISAM02300Service)
        Implements ISAM02300Service

        ''' <summary>
        ''' ClientBase receives the binding and address as given, and no configuration endpoint is
        ''' consulted.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' This blocks until the service replies. A service fault surfaces here as an exception.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM02300DTO) As SAM02300DTO Implements ISAM02300Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' The call returns at once. The callback runs when the reply arrives, and asyncState comes
        ''' back through the AsyncState of the IAsyncResult.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02300DTO, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements ISAM02300Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' This must be given the IAsyncResult that BeginSvc_R_GetRecord returned. It waits if the
        ''' call is still running, and it is where any service error is thrown.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As IAsyncResult) As SAM02300DTO Implements ISAM02300Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The same save mode is passed through unchanged, and the service's copy of the entity is
        ''' returned.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM02300DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02300DTO Implements ISAM02300Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        ''' <summary>
        ''' This pairs with EndSvc_R_Save, which yields the saved DTO or throws the service error.
        ''' </summary>
        Public Function BeginSvc_R_Save(ByVal poEntity As SAM02300DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements ISAM02300Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As IAsyncResult) As SAM02300DTO Implements ISAM02300Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Delete returns nothing, so success is known only by the absence of an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM02300DTO) Implements ISAM02300Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM02300DTO, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements ISAM02300Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Because the delete returns nothing, this call is the only place an asynchronous delete
        ''' can report failure.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As IAsyncResult) Implements ISAM02300Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub
    End Class
End Namespace

Namespace SAM02300StreamingServiceRef

    ''' <summary>
    ''' Result of GetReportListAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class GetReportListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This holds the reply values that the async machinery collected, with the Message at
        ''' index 0.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                ' If the call failed, this throws a TargetInvocationException that wraps the
                ' error, and if it was cancelled, it throws an InvalidOperationException, so
                ' results is only read after a success.
                RaiseExceptionIfNecessary()
                ' The same Message object is returned on every get. A WCF Message body can be read
                ' only once, so only one reader may consume it.
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Result of GetByteFileAsync: the reply is element 0 of the results.
    ''' </summary>
    Public Class GetByteFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This is the same layout as GetReportListCompletedEventArgs, with the reply Message at
        ''' index 0.
        ''' </summary>
        Private ReadOnly results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result As System.ServiceModel.Channels.Message
            Get
                ' Failed or cancelled calls throw here before results is touched.
                RaiseExceptionIfNecessary()
                ' As with the report list, the returned Message can be read only once.
                Return CType(results(0), System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
