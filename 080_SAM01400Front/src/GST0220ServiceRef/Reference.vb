Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GST0220ServiceRef
    ''' <summary>
    ''' A user's exception to the maximum password age as GST0220Service sends it (SAM01400Back.GST0220DTO).
    ''' </summary>
    <DataContract(Name:="GST0220DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01400Back"), Serializable()>
    Public Class GST0220DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' All members are IsRequired, so a reply missing any of them fails to deserialize. The
        ''' contract Name and Namespace must stay equal to the service's SAM01400Back.GST0220DTO.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        <DataMember(IsRequired:=True)> Public Property _CUSER_NAME As String
        ''' <summary>
        ''' Only the maximum password age is carried per user, unlike the company DTO with its full
        ''' policy. One Boolean governs a group of settings: the option string and the days,
        ''' day-of-month, month and effective-date members below.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _LMAXIMUM_PASSWORD_AGE As Boolean
        <DataMember(IsRequired:=True)> Public Property _CMAXIMUM_PASSWORD_AGE_OPTION As String
        <DataMember(IsRequired:=True)> Public Property _IMAXIMUM_PASSWORD_AGE_DAYS As Integer
        <DataMember(IsRequired:=True)> Public Property _IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH As Integer
        <DataMember(IsRequired:=True)> Public Property _IMAXIMUM_PASSWORD_AGE_MONTH As Integer
        ''' <summary>
        ''' The effective date is a String here, so no date parsing or checking happens on this
        ''' side.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE As String
    End Class

    ''' <summary>
    ''' A user of the user combo.
    ''' </summary>
    <DataContract(Name:="GST0220UserDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01400Back"), Serializable()>
    Public Class GST0220UserDTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' Only id and name for the user combo, which keeps svcGetUserList much smaller than
        ''' svcGetUserExceptionList.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        <DataMember(IsRequired:=True)> Public Property _CUSER_NAME As String
    End Class

    ''' <summary>
    ''' WCF client of IGST0220Service; each call goes to the channel that ClientBase opens on first use.
    ''' </summary>
    Public Class GST0220ServiceClient
        Inherits ClientBase(Of IGST0220Service)
        Implements IGST0220Service

        ''' <summary>
        ''' Binding and address always come from the caller, because this class offers no other
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' The result is a new DTO deserialized from the reply, not poEntity updated in place.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GST0220DTO) As GST0220DTO Implements IGST0220Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Call EndSvc_R_GetRecord with the IAsyncResult returned here. Any fault from the service
        ''' is raised there, not here.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GST0220DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0220Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GST0220DTO Implements IGST0220Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The CRUD mode is sent beside the DTO, not inside it. The caller keeps the DTO that comes
        ''' back.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GST0220DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GST0220DTO Implements IGST0220Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As GST0220DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0220Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GST0220DTO Implements IGST0220Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Has no return value, so an exception is the only sign that the delete failed.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GST0220DTO) Implements IGST0220Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As GST0220DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0220Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IGST0220Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' Takes no filter, so every user exception record is sent on each call.
        ''' </summary>
        Public Function svcGetUserExceptionList() As System.Collections.Generic.List(Of GST0220DTO) Implements IGST0220Service.svcGetUserExceptionList
            Return Channel.svcGetUserExceptionList()
        End Function

        Public Function BeginsvcGetUserExceptionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0220Service.BeginsvcGetUserExceptionList
            Return Channel.BeginsvcGetUserExceptionList(callback, asyncState)
        End Function

        Public Function EndsvcGetUserExceptionList(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GST0220DTO) Implements IGST0220Service.EndsvcGetUserExceptionList
            Return Channel.EndsvcGetUserExceptionList(result)
        End Function

        ''' <summary>
        ''' Returns id and name pairs only, suitable for filling a selection list.
        ''' </summary>
        Public Function svcGetUserList() As System.Collections.Generic.List(Of GST0220UserDTO) Implements IGST0220Service.svcGetUserList
            Return Channel.svcGetUserList()
        End Function

        ''' <summary>
        ''' asyncState is handed back in the IAsyncResult so the callback can tell which call
        ''' finished.
        ''' </summary>
        Public Function BeginsvcGetUserList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0220Service.BeginsvcGetUserList
            Return Channel.BeginsvcGetUserList(callback, asyncState)
        End Function

        Public Function EndsvcGetUserList(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GST0220UserDTO) Implements IGST0220Service.EndsvcGetUserList
            Return Channel.EndsvcGetUserList(result)
        End Function

    End Class
End Namespace
