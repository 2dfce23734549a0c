''' <summary>
''' One streamed row of SAM02700StreamingService.GetData: a platform type with its audit fields.
''' </summary>
<Serializable()>
Public Class SAM02700DTOnon
    Public Property CPLATFORM_TYPE As String
    Public Property CPLATFORM_TYPE_NAME As String
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Date
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Date
End Class
