' Carries one activity approval record for R_Display and R_Saving, with extra fields for lookup
' codes, users and audit data. R_Saving reads CCOMPANY_ID, CAPPROVAL_CODE, IAPPROVAL_OPTION and
' CUSER_ID from it.
Imports R_Common
Imports R_BackEnd

<Serializable>
Public Class BPM00500DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property CCOMPANY_ID As String
    Public Property CLANG_ID As String
    ''' <summary>
    ''' R_Saving writes this value to CUPDATE_BY.
    ''' </summary>
    Public Property CUSER_ID As String
    Public Property CCODE As String
    Public Property CNAME As String
    Public Property ISEQ As Integer
    Public Property LACTIVE As Boolean
    Public Property CAPPROVAL_USER As String
    Public Property CUSER_NAME As String
    Public Property LSELECTED As Integer

    Public Property CAPPROVAL_CODE As String
    Public Property CAPPROVAL_NAME As String
    Public Property IAPPROVAL_OPTION As Byte
    Public Property CAPPROVAL_OPTION As String
    Public Property CAPPROVAL_OPTION_NAME As String
    Public Property CAPV_LOG_GRP As String
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As DateTime
    Public Property CUPDATE_DATE As String
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As DateTime
    Public Property CCREATE_DATE As String
End Class
