''' <summary>
''' One streamed row of SAM02400StreamingService.GetTypeList: an SMTP type of the company.
''' </summary>
<Serializable()>
Public Class SAM02400DTOnon
    Public Property CSMTP_TYPE_ID As String
    Public Property CSMTP_ID As String
    Public Property CSMTP_TYPE_DESCRIPTION As String
End Class
