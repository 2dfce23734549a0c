' Serializable pivot key with company, user, form and pivot IDs plus a data-file description, and
' a header holding a shared flag and a name.
Namespace R_Common
    <Serializable()>
    Public Structure R_PivotKey
        Public COMPANY_ID As String
        Public USER_ID As String
        Public FORM_ID As String
        Public PIVOT_ID As String
        Public DataFileDescription As String
    End Structure

    <Serializable()>
    Public Structure R_PivotHeader
        Public IS_SHARED As Boolean
        Public PIVOT_NAME As String
    End Structure
End Namespace
