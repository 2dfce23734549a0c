''' <summary>
''' The filters of the changes log as GSI00200StreamingService reads them from the streaming context.
''' </summary>
<Serializable()>
Public Class GSI00200DTO
    Public Property cCompanyId As String
    Public Property cLangId As String
    Public Property cProgramId As String
    Public Property cTableId As String
    Public Property cFromDate As String
    Public Property cToDate As String
    Public Property cGroupId As String
    Public Property cKeyValues As New List(Of String)
    Public Property cReferenceValues As New List(Of String)
End Class
