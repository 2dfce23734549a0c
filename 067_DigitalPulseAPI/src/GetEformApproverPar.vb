''' <summary>
''' Keys one e-form transaction by property, transaction code, reference date and number, all
''' strings.
''' </summary>
Public Class GetEformApproverPar
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
End Class
