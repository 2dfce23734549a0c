''' <summary>
''' One row of the BPM00500 lists: approval settings, option and user combos, approvers of a code
''' and the candidates of a multiple assignment. Each query fills only the columns it selects.
''' </summary>
<Serializable()>
Public Class BPM00500StreamDTO
    Public Property CCOMPANY_ID As String
    Public Property CAPPROVAL_CODE As String
    Public Property CAPPROVAL_NAME As String
    Public Property CAPV_LOG_GRP As String
    Public Property IAPPROVAL_OPTION As Byte
    Public Property CAPPROVAL_OPTION_NAME As String
    Public Property CCODE As String
    Public Property CNAME As String
    Public Property CAPPROVAL_USER As String
    Public Property CUSER_NAME As String
    Public Property LSELECTED As Integer
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As DateTime
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As DateTime
End Class
