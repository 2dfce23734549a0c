''' <summary>
''' The filters of a history search (CPROGRAM_ID, CUSER_ID, CACTION: comma-separated lists, empty
''' for all) and one streamed row of SAI00100StreamingService.GetHistory.
''' </summary>
<Serializable()>
Public Class SAI00100DTO
    Public Property CCOMPANY_ID As String
    Public Property CPROGRAM_ID As String
    Public Property CPROGRAM_NAME As String
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CACTION As String
    Public Property DCREATE_DATE As Date
End Class
