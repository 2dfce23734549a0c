''' <summary>
''' One streamed row of SAM02500StreamingService.GetOutboxList: a message of GST_EMAIL_OUTBOX that
''' failed to send.
''' </summary>
<Serializable()>
Public Class SAM02500DTOnon
    Public Property CEMAIL_ID As String
    Public Property CEMAIL_SUBJECT As String
    Public Property CEMAIL_FROM As String
    Public Property CEMAIL_TO As String
    Public Property CERROR_MESSAGE As String
    Public Property CPROCESS_DATE As String
    Public Property CUSER_ID As String
    Public Property LFLAG_ERROR As Boolean
End Class
