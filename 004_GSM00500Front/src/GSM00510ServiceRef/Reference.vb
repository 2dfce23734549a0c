Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GSM00510ServiceRef
    ''' <summary>
    ''' A user of a department as the service sends it: the serialized fields of GSM00500Back.GSM00510DTO.
    ''' </summary>
    <DataContract(Name:="GSM00510DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM00500Back"), Serializable()>
    Partial Public Class GSM00510DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' Carries one record between the screen and the GSM00510 service, and forwards each read,
        ''' save and delete to the WCF channel with its arguments unchanged. The DTO goes out
        ''' through Svc_R_GetRecord, through Svc_R_Save with a CRUD mode, or through Svc_R_Delete.
        ''' The first two return a new DTO built from the reply, and the object that was sent is
        ''' left as it was. Every data member is optional, so a reply that lacks an element still
        ''' deserializes, with that property left at its default.
        ''' </summary>
        <DataMember()> Public Property _cUserId As String
        <DataMember()> Public Property _cUserName As String
        <DataMember()> Public Property _cCompanyId As String
        <DataMember()> Public Property _cParentDept As String
        <DataMember()> Public Property _cParentDeptName As String
        ''' <summary>
        ''' Integer, so a missing element leaves 0 rather than Nothing, and that 0 cannot be told
        ''' apart from a level actually sent as 0.
        ''' </summary>
        <DataMember()> Public Property _iDeptLevel As Integer
        <DataMember()> Public Property _cDeptCode As String
        <DataMember()> Public Property _cDeptName As String
        <DataMember()> Public Property _cNodeName As String
        <DataMember()> Public Property _cCreateBy As String
        ''' <summary>
        ''' Date is a value type. When the element is absent, this stays Date.MinValue, the first
        ''' day of year 1.
        ''' </summary>
        <DataMember()> Public Property _dCreateDate As Date
        ''' <summary>
        ''' The data member name is the property name as written, upper case here unlike its
        ''' neighbours. It must match the server's spelling and case.
        ''' </summary>
        <DataMember()> Public Property _CPROPERTY_ID As String
    End Class

    ''' <summary>
    ''' WCF client of GSM00510Service; each call goes to the channel that ClientBase opens on first use.
    ''' </summary>
    Partial Public Class GSM00510ServiceClient
        Inherits ClientBase(Of IGSM00510Service)
        Implements IGSM00510Service

        ''' <summary>
        ''' Binding and address are passed in directly, so no client endpoint section is read from
        ''' configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Function Svc_R_GetRecord(ByVal poEntity As GSM00510DTO) As GSM00510DTO Implements IGSM00510Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' asyncState comes back as IAsyncResult.AsyncState, which lets one callback tell apart
        ''' several reads in flight.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM00510DTO, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements IGSM00510Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for the reply if needed, then returns the DTO or rethrows the failure.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As IAsyncResult) As GSM00510DTO Implements IGSM00510Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The returned DTO is a fresh object deserialized from the reply. poEntity is not updated,
        ''' so callers must take the return value.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GSM00510DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM00510DTO Implements IGSM00510Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        ''' <summary>
        ''' Sends the entity and the CRUD mode together, and returns at once.
        ''' </summary>
        Public Function BeginSvc_R_Save(ByVal poEntity As GSM00510DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements IGSM00510Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As IAsyncResult) As GSM00510DTO Implements IGSM00510Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Returns nothing. A failure surfaces as an exception from the channel.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM00510DTO) Implements IGSM00510Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM00510DTO, ByVal callback As AsyncCallback, ByVal asyncState As Object) As IAsyncResult Implements IGSM00510Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult from the matching BeginSvc_R_Delete. It blocks until the
        ''' delete completes and rethrows a fault.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As IAsyncResult) Implements IGSM00510Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub
    End Class
End Namespace
