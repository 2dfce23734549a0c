' Serializable mail-merge template header holding a shared flag and a template name.
Namespace R_Common
    <Serializable()>
    Public Structure R_MailMergeHeader
        Public IS_SHARED As Boolean
        Public TEMPLATE_NAME As String
    End Structure

End Namespace
