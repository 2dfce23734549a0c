Imports R_BackEnd

''' <summary>
''' The signed-in user's profile (SAM_USER row); CUSER_LOGIN and DDATE (yyyy-MM-dd HH:mm:ss) are the
''' user and time of the save.
''' </summary>
<Serializable()>
Public Class MyProfileDTO
    Inherits R_DTOBase

    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CEMAIL_ADDRESS As String
    Public Property CPOSITION As String
    Public Property CCULTURE_ID As String
    Public Property DLAST_UPDATE_PSWD As Nullable(Of Date)
    Public Property CUSER_LOGIN As String
    Public Property DDATE As String
End Class
