Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GST0210ServiceRef
    ''' <summary>
    ''' A company's exception policy as GST0210Service sends it (SAM01400Back.GST0210DTO).
    ''' </summary>
    <DataContract(Name:="GST0210DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01400Back"), Serializable()>
    Public Class GST0210DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' Every member is marked IsRequired, so the DataContractSerializer rejects an incoming
        ''' GST0210DTO whose message lacks any one of them. The member names must match the
        ''' service's members exactly, because the contract Name and Namespace above bind this type
        ''' to SAM01400Back.GST0210DTO.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_ID As String
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_NAME As String
        <DataMember(IsRequired:=True)> Public Property _LMINIMUM_PASSWORD_LENGTH As Boolean
        <DataMember(IsRequired:=True)> Public Property _IMINIMUM_PASSWORD_LENGTH As Integer
        <DataMember(IsRequired:=True)> Public Property _LMINIMUM_PASSWORD_AGE As Boolean
        <DataMember(IsRequired:=True)> Public Property _IMINIMUM_PASSWORD_AGE As Integer
        <DataMember(IsRequired:=True)> Public Property _LMAXIMUM_PASSWORD_AGE As Boolean
        ''' <summary>
        ''' The maximum password age has one Boolean but several settings: this option string and
        ''' the days, day-of-month, month and effective-date members after it. The class sets no
        ''' rule on which of them apply, so all of them travel together.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CMAXIMUM_PASSWORD_AGE_OPTION As String
        <DataMember(IsRequired:=True)> Public Property _IMAXIMUM_PASSWORD_AGE_DAYS As Integer
        <DataMember(IsRequired:=True)> Public Property _IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH As Integer
        <DataMember(IsRequired:=True)> Public Property _IMAXIMUM_PASSWORD_AGE_MONTH As Integer
        ''' <summary>
        ''' The effective date is carried as a String, so this client neither parses nor checks it.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE As String
        <DataMember(IsRequired:=True)> Public Property _LENFORCE_PASSWORD_HISTORY As Boolean
        <DataMember(IsRequired:=True)> Public Property _IENFORCE_PASSWORD_HISTORY As Integer
        ''' <summary>
        ''' The complexity flag is sent beside the include flags below. ChangePass checks similar
        ''' flags only when its own complexity flag is on, but this DTO enforces no such link
        ''' itself.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _LCOMPLEXITY As Boolean
        <DataMember(IsRequired:=True)> Public Property _LINCLUDE_LETTER As Boolean
        <DataMember(IsRequired:=True)> Public Property _LINCLUDE_UPPERCASE As Boolean
        <DataMember(IsRequired:=True)> Public Property _LINCLUDE_LOWERCASE As Boolean
        <DataMember(IsRequired:=True)> Public Property _LINCLUDE_NUMBER As Boolean
        <DataMember(IsRequired:=True)> Public Property _LINCLUDE_SPECIAL_CHARACTER As Boolean
        <DataMember(IsRequired:=True)> Public Property _LCANNOT_CONTAIN_USER_ID As Boolean
        <DataMember(IsRequired:=True)> Public Property _LACCOUNT_LOCKOUT_DURATION As Boolean
        <DataMember(IsRequired:=True)> Public Property _IACCOUNT_LOCKOUT_DURATION As Integer
        <DataMember(IsRequired:=True)> Public Property _LACCOUNT_LOCKOUT_THRESHOLD As Boolean
        <DataMember(IsRequired:=True)> Public Property _IACCOUNT_LOCKOUT_THRESHOLD As Integer
        <DataMember(IsRequired:=True)> Public Property _LRESET_ACCOUNT_LOCKOUT_THRESHOLD As Boolean
        <DataMember(IsRequired:=True)> Public Property _IRESET_ACCOUNT_LOCKOUT_THRESHOLD As Integer
    End Class

    ''' <summary>
    ''' A company of the company combo.
    ''' </summary>
    <DataContract(Name:="GST0210CompanyDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01400Back"), Serializable()>
    Public Class GST0210CompanyDTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' This type holds only the id and name for the company combo, so svcGetCompanyList returns
        ''' far less than the full policy records.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_ID As String
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_NAME As String
    End Class

    ''' <summary>
    ''' WCF client of IGST0210Service; each call goes to the channel that ClientBase opens on first use.
    ''' </summary>
    Public Class GST0210ServiceClient
        Inherits ClientBase(Of IGST0210Service)
        Implements IGST0210Service

        ''' <summary>
        ''' This is the only constructor, so the caller must always supply the binding and the
        ''' endpoint address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Sends poEntity and returns the record the service replies with. The reply is a new
        ''' object deserialized from the message, so later changes to poEntity do not reach it.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GST0210DTO) As GST0210DTO Implements IGST0210Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Begin returns at once and the callback runs when the reply arrives. EndSvc_R_GetRecord
        ''' must then be called with that same IAsyncResult to get the DTO, or to receive the
        ''' service's fault as an exception.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GST0210DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0210Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GST0210DTO Implements IGST0210Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' The CRUD mode is passed as its own parameter, not as a DTO member, so one DTO shape
        ''' serves every mode. The returned DTO comes from the service's reply.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GST0210DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GST0210DTO Implements IGST0210Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As GST0210DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0210Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GST0210DTO Implements IGST0210Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' Returns nothing, so a service-side failure shows only as an exception from this call, or
        ''' from EndSvc_R_Delete on the asynchronous path.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GST0210DTO) Implements IGST0210Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As GST0210DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0210Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IGST0210Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub

        ''' <summary>
        ''' Returns one full GST0210DTO per entry and takes no filter, so the whole list is sent on
        ''' each call.
        ''' </summary>
        Public Function svcGetCompanyExceptionList() As System.Collections.Generic.List(Of GST0210DTO) Implements IGST0210Service.svcGetCompanyExceptionList
            Return Channel.svcGetCompanyExceptionList()
        End Function

        Public Function BeginsvcGetCompanyExceptionList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0210Service.BeginsvcGetCompanyExceptionList
            Return Channel.BeginsvcGetCompanyExceptionList(callback, asyncState)
        End Function

        Public Function EndsvcGetCompanyExceptionList(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GST0210DTO) Implements IGST0210Service.EndsvcGetCompanyExceptionList
            Return Channel.EndsvcGetCompanyExceptionList(result)
        End Function

        Public Function svcGetCompanyList() As System.Collections.Generic.List(Of GST0210CompanyDTO) Implements IGST0210Service.svcGetCompanyList
            Return Channel.svcGetCompanyList()
        End Function

        ''' <summary>
        ''' As with the other Begin methods, asyncState comes back unchanged in the IAsyncResult for
        ''' the callback to use.
        ''' </summary>
        Public Function BeginsvcGetCompanyList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGST0210Service.BeginsvcGetCompanyList
            Return Channel.BeginsvcGetCompanyList(callback, asyncState)
        End Function

        Public Function EndsvcGetCompanyList(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of GST0210CompanyDTO) Implements IGST0210Service.EndsvcGetCompanyList
            Return Channel.EndsvcGetCompanyList(result)
        End Function

    End Class
End Namespace
