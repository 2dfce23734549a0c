Imports R_BackEnd

''' <summary>
''' One approver of an approval code (BPM00110); the fields are those of the client's service
''' reference (data contract namespace BPM00500Back).
''' </summary>
<Serializable>
Public Class BPM00110DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property CCOMPANY_ID As String
    Public Property CLANG_ID As String
    Public Property CUSER_ID As String
    Public Property CAPPROVAL_CODE As String
    Public Property CAPPROVAL_NAME As String
    Public Property CAPPROVAL_OPTION_NAME As String
    Public Property CAPPROVAL_USER As String
    Public Property CUSER_NAME As String
    Public Property CAPV_LOG_GRP As String
    Public Property IAPPROVAL_OPTION As Byte
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As DateTime
    Public Property CCREATE_DATE As String
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As DateTime
    Public Property CUPDATE_DATE As String
End Class
