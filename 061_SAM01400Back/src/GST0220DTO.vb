Imports R_BackEnd

''' <summary>
''' A user's exception to the maximum password age (GST_USER_SECURITY_POLICY, one row a user).
''' </summary>
<Serializable()>
Public Class GST0220DTO
    Inherits R_DTOBase

    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property LMAXIMUM_PASSWORD_AGE As Boolean
    Public Property CMAXIMUM_PASSWORD_AGE_OPTION As String
    Public Property IMAXIMUM_PASSWORD_AGE_DAYS As Integer
    Public Property IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH As Integer
    Public Property IMAXIMUM_PASSWORD_AGE_MONTH As Integer
    Public Property CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE As String
End Class

''' <summary>
''' A user of the user combo.
''' </summary>
<Serializable()>
Public Class GST0220UserDTO
    Inherits R_DTOBase

    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
End Class
