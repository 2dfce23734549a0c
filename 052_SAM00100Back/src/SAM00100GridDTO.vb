''' <summary>
''' Currency row for grid display, with the same currency and audit fields as SAM00100DTO, minus its
''' user and text date fields.
''' </summary>
Public Class SAM00100GridDTO
    Public Property CCURRENCY_CODE As String
    Public Property CCURRENCY_NAME As String
    Public Property CCURRENCY_SYMBOL As String
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As System.Nullable(Of Date)
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As System.Nullable(Of Date)
    Public Property CCOMPANY_ID As String
End Class
