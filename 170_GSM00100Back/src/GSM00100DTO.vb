Imports R_BackEnd

''' <summary>
''' An SMTP setting as the screen gets, saves and deletes it; CUSER_ID and CDATENOW
''' (yyyy-MM-dd HH:mm:ss) are the user and time of the save.
''' </summary>
<Serializable()>
Public Class GSM00100DTO
    Inherits R_DTOBase

    Public Property CSMTP_ID As String
    Public Property CSMTP_SERVER As String
    Public Property CSMTP_PORT As String
    Public Property CGENERAL_EMAIL_ADDRESS As String
    Public Property CSMTP_CREDENTIAL_USER As String
    Public Property CSMTP_CREDENTIAL_PASSWORD As String
    Public Property LSUPPORT_SSL As Boolean
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Date?
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Date?
    Public Property CUSER_ID As String
    Public Property CDATENOW As String
End Class

''' <summary>
''' A test message sent through one SMTP setting (TestSendEmail).
''' </summary>
<Serializable()>
Public Class EmailDTO
    Public Property CCOMPANY_ID As String
    Public Property CUSER_ID As String
    Public Property CPROGRAM_ID As String
    Public Property CSMTP_ID As String
    Public Property CEMAIL_FROM As String
    Public Property CEMAIL_TO As String
    Public Property CEMAIL_SUBJECT As String
    Public Property CEMAIL_BODY As String
End Class
