Imports R_BackEnd

''' <summary>
''' A user's assignment to a company (SAM_USER_COMPANY row): level, optional time limit (DSTART_DATE
''' to DEND_DATE), broadcast; CUSER_LOGIN and DDATE (yyyy-MM-dd HH:mm:ss) are the user and time of
''' the save.
''' </summary>
<Serializable()>
Public Class UserCompanyDTO
    Inherits R_DTOBase

    Public Property CCOMPANY_ID As String
    Public Property CCOMPANY_NAME As String
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property IUSER_LEVEL As Integer
    Public Property LTIME_LIMITATION As Boolean
    Public Property CSTART_DATE As String
    Public Property CEND_DATE As String
    Public Property DSTART_DATE As Nullable(Of Date)
    Public Property DEND_DATE As Nullable(Of Date)
    Public Property LENABLE_BROADCAST As Boolean
    Public Property CPWD As String
    Public Property CEMAIL_ID As String
    Public Property CEMAIL_BODY As String
    Public Property CUSER_LOGIN As String
    Public Property DDATE As String
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Nullable(Of Date)
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Nullable(Of Date)
End Class

''' <summary>
''' A user's menu in a company (SAM_USER_COMPANY.CMENU_ID); CCOMPANY_ID_FROM names the company whose
''' menu of the user is copied when CMENU_ID is empty.
''' </summary>
<Serializable()>
Public Class UserMenuDTO
    Inherits R_DTOBase

    Public Property CCOMPANY_ID As String
    Public Property CCOMPANY_ID_FROM As String
    Public Property CUSER_ID As String
    Public Property CMENU_ID As String
    Public Property CMENU_NAME As String
    Public Property DDATE As String
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Nullable(Of Date)
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Nullable(Of Date)
End Class
