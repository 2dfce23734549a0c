''' <summary>
''' Plain data carrier for one activation record, with no logic: its start, expiry and last-login
''' dates are strings, and the grace and warning days are integers.
''' </summary>
Public Class ActivationDTO
    Public Property CCOMPANY_ID As String
    Public Property CSERVER_UID As String
    Public Property CACTIVATION_CODE As String
    Public Property CSTART_DATE As String
    Public Property CEXPIRED_DATE As String
    Public Property NGRACE_DAYS As Integer
    Public Property NWARNING_DAYS As Integer
    Public Property CLAST_LOGIN_DATE As String
End Class
