Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace SAM02700ServiceRef
    ''' <summary>
    ''' A platform type as the service sends it: the serialized fields of SAM02700Back.SAM02700DTO.
    ''' </summary>
    <DataContract(Name:="SAM02700DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02700Back"), Serializable()>
    Partial Public Class SAM02700DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' Carries one record between the screen and the SAM02700 service, and forwards each read,
        ''' save and delete to the WCF channel with its arguments unchanged. A caller fills a
        ''' SAM02700DTO and passes it to Svc_R_GetRecord, to Svc_R_Save with a CRUD mode, or to
        ''' Svc_R_Delete. Read and save return a new DTO deserialized from the reply. Each Begin
        ''' call must be finished by the matching End call with the same IAsyncResult. Every data
        ''' member is marked required, so a reply that lacks any of them fails to deserialize.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CPLATFORM_TYPE As String
        <DataMember(IsRequired:=True)> Public Property _CPLATFORM_TYPE_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CCREATE_BY As String
        ''' <summary>
        ''' Date is a value type, so an unset date still goes over the wire as Date.MinValue,
        ''' because the member is required.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DCREATE_DATE As Date
        <DataMember(IsRequired:=True)> Public Property _CUPDATE_BY As String
        <DataMember(IsRequired:=True)> Public Property _DUPDATE_DATE As Date
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        ''' <summary>
        ''' Typed String, unlike the two Date members, so the client does no date parsing when this
        ''' member is read.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CDATENOW As String
    End Class

    ''' <summary>
    ''' WCF client of SAM02700Service; each call goes to the channel that ClientBase opens on first use.
    ''' </summary>
    Partial Public Class SAM02700ServiceClient
        Inherits ClientBase(Of ISAM02700Service)
        Implements ISAM02700Service

        ''' <summary>
        ''' The binding and address are passed in directly, so no endpoint section is read from
        ''' configuration for this client.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Function Svc_R_GetRecord(ByVal poEntity As SAM02700DTO) As SAM02700DTO Implements ISAM02700Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Returns at once; callback runs when the reply arrives, and asyncState comes back as
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02700DTO, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements ISAM02700Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the reply if it has not arrived yet, then returns the DTO or rethrows the
        ''' failure of the call.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As IAsyncResult) As SAM02700DTO Implements ISAM02700Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The CRUD mode travels with the entity so that one operation serves each kind of save.
        ''' The returned object is separate from poEntity, so callers must use the return value.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As SAM02700DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02700DTO Implements ISAM02700Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As SAM02700DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements ISAM02700Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As IAsyncResult) As SAM02700DTO Implements ISAM02700Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        Public Sub Svc_R_Delete(ByVal poEntity As SAM02700DTO) Implements ISAM02700Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As SAM02700DTO, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements ISAM02700Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns nothing, but calling it is how the outcome of the delete, including any fault,
        ''' is observed.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As IAsyncResult) Implements ISAM02700Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub
    End Class
End Namespace
