''' <summary>
''' Bundles strings identifying one e-form transaction (property, code, reference date and number)
''' with the acting user's status decision, reason and notes; dates stay strings.
''' </summary>
Public Class ApproveEformProcessPar
    Public Property CPROPERTY_ID As String
    Public Property CUSER_LOGIN_ID As String
    Public Property CLANGUAGE_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CTRANSACTION_STATUS As String
    Public Property CREJECT_REASON As String
    Public Property CUSER_APPR_NOTES As String
End Class
