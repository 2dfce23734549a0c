Imports R_BackEnd

''' <summary>
''' An SMTP type of a company as the screen gets, saves and deletes it; CUSER_ID and CDATENOW
''' (yyyy-MM-dd HH:mm:ss) are the user and time of the save.
''' </summary>
<Serializable()>
Public Class SAM02400DTO
    Inherits R_DTOBase

    Public Property CCOMPANY_ID As String
    Public Property CSMTP_TYPE_ID As String
    Public Property CSMTP_ID As String
    Public Property CSMTP_TYPE_DESCRIPTION As String
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Date
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Date
    Public Property CUSER_ID As String
    Public Property CDATENOW As String
End Class
