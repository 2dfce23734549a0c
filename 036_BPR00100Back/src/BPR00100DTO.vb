' Carries one serializable record whose fields fall into three groups: report selection (company,
' language, user, period, report type and status switches), a transaction row with tenant and unit
' details, and an outgoing e-mail with its delivery state. Every member is an auto-property with
' no validation, so callers must fill and check the values themselves.
Imports R_BackEnd

<Serializable()>
Public Class BPR00100DTO
    Inherits R_DTOBase
    ''' <summary>
    ''' Only defers to R_DTOBase, so until a property is set, strings read Nothing, booleans read
    ''' False and DCREATE_DATE reads Date.MinValue (1/1/0001).
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#Region "Single Property"
    Public Property CCOMPANY_ID As String

    Public Property CLANG_ID As String

    Public Property CUSER_ID As String

    ''' <summary>
    ''' Period bounds and every other date except DCREATE_DATE are kept as strings, so nothing here
    ''' enforces a format or checks that the from value comes before the to value.
    ''' </summary>
    Public Property CPERIOD_FROM As String

    Public Property CPERIOD_TO As String

    Public Property CREPORT_TYPE As String

    ''' <summary>
    ''' The boolean switches from here through LWORK_CLOSED are independent of each other, and
    ''' nothing here requires any of them to be True.
    ''' </summary>
    Public Property LALL_EFORM As Boolean

    Public Property LALL_UNIT As Boolean

    Public Property LDRAFT As Boolean

    Public Property LOPEN As Boolean

    Public Property LINPROGRESS As Boolean

    Public Property LAPPROVED As Boolean

    Public Property LCLOSED As Boolean

    Public Property LREJECTED As Boolean

    Public Property LCANCELLED As Boolean

    Public Property LWORK_OPEN As Boolean

    Public Property LWORK_INPROGRESS As Boolean

    Public Property LWORK_CLOSED As Boolean

    Public Property CPROPERTY_ID As String

    Public Property CTRANSACTION_CODE As String

    Public Property CREFERENCE_DATE As String

    Public Property CREFERENCE_NO As String

    Public Property CTENANT_ID As String

    Public Property CTENANT_NAME As String

    Public Property CUNIT_TYPE As String

    Public Property CPIC_NAME As String

    Public Property CPHONE_NO As String

    Public Property CTRANSACTION_STATUS As String

    Public Property CTRANSACTION_STATUS_DESC As String

    Public Property CWORKING_STATUS As String

    Public Property CWORKING_STATUS_DESC As String

    Public Property CUNIT_TYPE_NAME As String

    Public Property CEMAIL_ID As String

    Public Property CEMAIL_FROM As String

    Public Property CEMAIL_TO As String

    Public Property CEMAIL_CC As String

    Public Property CEMAIL_BCC As String

    Public Property CEMAIL_SUBJECT As String

    Public Property CEMAIL_BODY As String

    Public Property LFLAG_PRIORITY As Boolean

    Public Property CVALID_UNTIL As String

    Public Property LFLAG_ERROR As Boolean

    Public Property CERROR_MESSAGE As String

    Public Property CSTATUS As String

    Public Property CPROCESS_DATE As String

    Public Property LFLAG_HTML As Boolean

    Public Property CPROGRAM_ID As String

    Public Property CSMTP_ID As String

    Public Property LFLAG_ACTIVE As Boolean

    Public Property DCREATE_DATE As Date
#End Region

End Class
