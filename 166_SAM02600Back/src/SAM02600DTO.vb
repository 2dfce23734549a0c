Imports R_BackEnd

''' <summary>
''' A platform as the screen gets, saves and deletes it; CUSER_ID and CDATENOW
''' (yyyy-MM-dd HH:mm:ss) are the user and time of the save.
''' </summary>
<Serializable()>
Public Class SAM02600DTO
    Inherits R_DTOBase

    Public Property CPLATFORM_ID As String
    Public Property CPLATFORM_NAME As String
    Public Property CPLATFORM_CUSTOMER_ID As String
    Public Property CPLATFORM_APPLICATION_ID As String
    Public Property CAPI_URL As String
    Public Property CAPI_CLIENT_ID As String
    Public Property CAPI_CLIENT_SECRET As String
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Date
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Date
    Public Property CUSER_ID As String
    Public Property CDATENOW As String
End Class
