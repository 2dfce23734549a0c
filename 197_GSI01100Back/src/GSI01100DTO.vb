''' <summary>
''' The filters of the approval log as GSI01100StreamingService reads them from the streaming context.
''' </summary>
<Serializable()>
Public Class GSI01100DTO
    Public Property cCompanyId As String
    Public Property cLangId As String
    Public Property cReferenceNo As String
    Public Property cModule As String
    Public Property cApprovalCode As String
    Public Property cUserId As String
    Public Property cFromDate As String
    Public Property cToDate As String
End Class
