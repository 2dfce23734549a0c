''' <summary>
''' One row of the job's queries: an app of GSM_MOBILE_APP_CONFIG (CAPP_TYPE, CAPP_ID, CTOKEN_ID),
''' a pending notification with its recipient (GSM_MOBILE_NOTIFICATION joined with
''' GSM_MOBILE_NOTIFICATION_RECIPIENT), or a device token (CTOKEN_ID).
''' </summary>
Public Class GetMobileNotificationMessageResultDTO
    Public Property CAPP_TYPE As String
    Public Property CAPP_ID As String
    Public Property CTOKEN_ID As String
    Public Property CRECIPIENT_TYPE As String
    Public Property CTITLE As String
    Public Property CMESSAGE As String
    Public Property CMESSAGE_GROUP As String
    Public Property CMESSAGE_REF_ID As String
    Public Property CMESSAGE_ID As String
    Public Property CFCM_ID As String
End Class
