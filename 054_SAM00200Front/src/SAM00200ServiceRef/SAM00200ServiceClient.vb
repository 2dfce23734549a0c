Imports System.ServiceModel

Namespace SAM00200ServiceRef
    ''' <summary>
    ''' WCF client of SAM00200Service (the lines of business and their check).
    ''' </summary>
    Partial Public Class SAM00200ServiceClient
        Inherits ClientBase(Of ISAM00200Service)
        Implements ISAM00200Service

        ''' <summary>
        ''' The binding and endpoint address are supplied by the caller and handed to ClientBase as
        ''' they are.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Each synchronous member forwards to Channel, the proxy that ClientBase creates on first
        ''' use. The member blocks until the reply and returns the object deserialized from it.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As SAM00200DTO) As SAM00200DTO Implements ISAM00200Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Each Begin must be paired with its End on the same IAsyncResult. The End call yields the
        ''' result or throws the service's fault.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00200Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM00200DTO Implements ISAM00200Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The CRUD mode travels as a second parameter beside the entity, and the saved record
        ''' comes back as a new object.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM00200DTO Implements ISAM00200Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As SAM00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00200Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM00200DTO Implements ISAM00200Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' No value comes back, so a failure on the service side surfaces only as an exception.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As SAM00200DTO) Implements ISAM00200Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM00200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00200Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements ISAM00200Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' This sends one line-of-business code and returns the service's Boolean answer unchanged;
        ''' the meaning of True is decided on the service side.
        ''' </summary>
        Public Function checkLOB(ByVal pcLOBCode As String) As Boolean Implements ISAM00200Service.checkLOB
            Return Channel.checkLOB(pcLOBCode)
        End Function

        ''' <summary>
        ''' This is the asynchronous form of checkLOB, and EndcheckLOB yields the same Boolean.
        ''' </summary>
        Public Function BegincheckLOB(ByVal pcLOBCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements ISAM00200Service.BegincheckLOB
            Return Channel.BegincheckLOB(pcLOBCode, callback, asyncState)
        End Function

        Public Function EndcheckLOB(ByVal result As System.IAsyncResult) As Boolean Implements ISAM00200Service.EndcheckLOB
            Return Channel.EndcheckLOB(result)
        End Function
    End Class
End Namespace
