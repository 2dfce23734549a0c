' Serializable mail-merge parameters: company, program, template identity and the template's raw
' bytes.
Namespace R_Common
<Serializable> _
Public Class R_MailMergePar
    Public Property CCOMPANY_ID As String
    Public Property CPROGRAM_ID As String

    Public Property CTEMPLATE_ID As String
    Public Property CTEMPLATE_NAME As String
    Public Property OTEMPLATE_DATA As Byte()

End Class

End Namespace
