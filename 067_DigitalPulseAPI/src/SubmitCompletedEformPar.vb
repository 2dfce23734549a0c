''' <summary>
''' Keys one e-form transaction like the approval parameters, adding an Integer sequence number and
''' quantity, a single-string work-item list, user, language and notes.
''' </summary>
Public Class SubmitCompletedEformPar
    Public Property CPROPERTY_ID As String
    Public Property CUSER_LOGIN_ID As String
    Public Property CLANGUAGE_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property ISEQ_NO As Integer
    Public Property CWORK_ITEM_LIST As String
    Public Property IQTY As Integer
    Public Property CUSER_APPR_NOTES As String
End Class
