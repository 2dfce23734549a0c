''' <summary>
''' One streamed row of SAM02100StreamingService.getTemplateList: an e-mail template of a company.
''' </summary>
<Serializable()>
Public Class SAM02100DTOnon
    Public Property CCOMPANY_ID As String
    Public Property CTEMPLATE_ID As String
    Public Property CTEMPLATE_DESC As String
    Public Property CTEMPLATE_BODY As String
    Public Property LHAVE_EMBEDDED As Boolean
End Class

''' <summary>
''' One streamed row of getViewTemplate: an embedded file of the template (CFILE_ID, OFILE), each
''' with the template's body; a template without files gives one row with the body only.
''' </summary>
<Serializable()>
Public Class ViewDTO
    Public Property CFILE_ID As String
    Public Property OFILE As Byte()
    Public Property CTEMPLATE_BODY As String
End Class
