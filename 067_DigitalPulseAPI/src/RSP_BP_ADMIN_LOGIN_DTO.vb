''' <summary>
''' Holds a token alongside the admin's property, ID, name, email and a Boolean active flag.
''' </summary>
Public Class RSP_BP_ADMIN_LOGIN_DTO
    Public Property CTOKEN As String
    Public Property CPROPERTY_ID As String
    Public Property CADMIN_ID As String
    Public Property CADMIN_NAME As String

    Public Property CEMAIL_ADDRESS As String
    Public Property LACTIVE As Boolean

End Class
