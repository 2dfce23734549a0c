''' <summary>
''' A mail-merge template row as streamed by getTemplateList (without the document) and
''' getRecordDocument (with OTEMPLATE_DATA).
''' </summary>
<Serializable()>
Public Class SAM02200DTOnon
    Public Property CCOMPANY_ID As String
    Public Property CPROGRAM_ID As String
    Public Property CPROGRAM_NAME As String
    Public Property CTEMPLATE_ID As String
    Public Property CTEMPLATE_NAME As String
    Public Property OTEMPLATE_DATA As Byte()
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Nullable(Of Date)
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Nullable(Of Date)
End Class

''' <summary>
''' A program a template may belong to (getProgramList, UploadForm's program lookup).
''' </summary>
<Serializable()>
Public Class ProgramDTO
    Public Property CPROGRAM_ID As String
    Public Property CPROGRAM_NAME As String
End Class
