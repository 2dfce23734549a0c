' Carries the company and application IDs to activate, and the activation's success flag and error
' text.
Namespace R_Common
Public Class R_LicenseActivationDTO
    Public Property CCOMPANY_ID
    Public Property CAPPLICATION_ID
End Class


Partial Public Class R_LicenseActivationResult
    Public Property IsSuccess As Boolean
    Public Property Exception As String
End Class
End Namespace
