Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GSM05005ServiceRef
    ''' <summary>
    ''' A translatable row as the service sends it: the serialized fields of GSM05005Common.GSM05005DTO.
    ''' The caller also hands in the field lengths, and the screen stamps a memo and dates; the service takes none of them.
    ''' </summary>
    <DataContract(Name:="GSM05005DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM05005Common"), Serializable()>
    Partial Public Class GSM05005DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' Only members marked DataMember cross the wire, under these underscore names in the
        ''' GSM05005Common contract namespace. A renamed member would no longer match the service's
        ''' type and would arrive empty.
        ''' </summary>
        <DataMember()> Public Property _cCompanyId As String
        <DataMember()> Public Property _cTableName As String
        <DataMember()> Public Property _cKeyField1 As String
        <DataMember()> Public Property _cKeyField2 As String
        <DataMember()> Public Property _cKeyField3 As String
        <DataMember()> Public Property _cKeyField4 As String
        <DataMember()> Public Property _cKeyField5 As String
        <DataMember()> Public Property _cKeyValue1 As String
        <DataMember()> Public Property _cKeyValue2 As String
        <DataMember()> Public Property _cKeyValue3 As String
        <DataMember()> Public Property _cKeyValue4 As String
        <DataMember()> Public Property _cKeyValue5 As String
        <DataMember()> Public Property _cCodeFields As String
        <DataMember()> Public Property _cDescField As String
        <DataMember()> Public Property _cForeignLanguage As String
        <DataMember()> Public Property _cKeyId As String
        <DataMember()> Public Property _cCode As String
        <DataMember()> Public Property _cDescription As String
        <DataMember()> Public Property _cTranslation As String
        <DataMember()> Public Property _cClassId As String
        <DataMember()> Public Property _cClassApplication As String
        <DataMember()> Public Property _cLookUpSenderFlag As String
        <DataMember()> Public Property _cCreateBy As String
        <DataMember()> Public Property _cUpdateBy As String
        ''' <summary>
        ''' These five have no DataMember attribute, so the WCF data contract serializer neither
        ''' sends nor fills them. On an object returned by the service they hold their defaults:
        ''' Nothing, 0 and the zero Date.
        ''' </summary>
        Public Property _tRecordMemo As String
        Public Property _dCreateDate As Date
        Public Property _dUpdateDate As Date
        ''' <summary>
        ''' Because the maximum lengths do not travel, a caller that still needs them after a
        ''' service call must copy them from the object it sent to the one it got back.
        ''' </summary>
        Public Property _nCodeMaxLength As Integer
        Public Property _nDescMaxLength As Integer
    End Class

    ''' <summary>
    ''' WCF client of GSM05005Service; each call goes to the channel that ClientBase opens on first use.
    ''' </summary>
    Partial Public Class GSM05005ServiceClient
        Inherits ClientBase(Of IGSM05005Service)
        Implements IGSM05005Service

        ''' <summary>
        ''' The binding and endpoint address come from the caller and are passed to ClientBase
        ''' unchanged.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' This synchronous call blocks until the service replies. It returns a new object
        ''' deserialized from the reply, not poEntity with its fields changed.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GSM05005DTO) As GSM05005DTO Implements IGSM05005Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Begin and End form the IAsyncResult pattern. Each Begin must be matched by an End on the
        ''' IAsyncResult it returned, and the End call is where a service fault is thrown.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM05005DTO, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements IGSM05005Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        Public Function EndSvc_R_GetRecord(ByVal result As IAsyncResult) As GSM05005DTO Implements IGSM05005Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The CRUD mode is sent as a second parameter beside the entity, and the saved record
        ''' comes back as the result.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GSM05005DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM05005DTO Implements IGSM05005Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As GSM05005DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements IGSM05005Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As IAsyncResult) As GSM05005DTO Implements IGSM05005Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Delete returns nothing, so a failure on the service side reaches the caller only as an
        ''' exception from this call.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM05005DTO) Implements IGSM05005Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM05005DTO, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements IGSM05005Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' End returns nothing here, but it must still be called to complete the operation and to
        ''' surface any fault.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As IAsyncResult) Implements IGSM05005Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub
    End Class
End Namespace
