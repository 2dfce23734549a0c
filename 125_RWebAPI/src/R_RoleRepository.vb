''' <summary>
''' Roles allowed per action: key "controller.action" or "controller.*" (lower case), value the
''' role names. R_PublicAuthorizationAttribute reads it from application state "rolerepository".
''' </summary>
Public Class R_RoleRepository
    Public Property Actions As New Dictionary(Of String, List(Of String))
End Class
