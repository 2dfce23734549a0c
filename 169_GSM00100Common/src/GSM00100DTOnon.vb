''' <summary>
''' One streamed row of GSM00100StreamingService.getSMTPList: an SMTP server setting.
''' </summary>
<Serializable()>
Public Class GSM00100DTOnon
    Public Property CSMTP_ID As String
    Public Property CSMTP_SERVER As String
    Public Property CSMTP_PORT As String
    Public Property CGENERAL_EMAIL_ADDRESS As String
    Public Property CSMTP_CREDENTIAL_USER As String
    Public Property LSUPPORT_SSL As Boolean
End Class
