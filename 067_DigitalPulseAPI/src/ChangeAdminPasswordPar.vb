''' <summary>
''' Carries a change-type code with admin identity and old and new passwords, all plain strings.
''' </summary>
Public Class ChangeAdminPasswordPar
    Public Property CCHANGE_TYPE As String
    Public Property CPROPERTY_ID As String
    Public Property CADMIN_ID As String
    Public Property COLD_PASSWORD As String
    Public Property CNEW_PASSWORD As String

End Class
