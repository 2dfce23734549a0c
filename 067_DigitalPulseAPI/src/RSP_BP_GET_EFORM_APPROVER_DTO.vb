''' <summary>
''' Describes one approver row: user, position, notes, a real Date update time, and a status code
''' with its name.
''' </summary>
Public Class RSP_BP_GET_EFORM_APPROVER_DTO
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property TNOTES As String
    Public Property CPOSITION As String
    Public Property DUPDATE_DATE As Date
    Public Property CAPPROVAL_STATUS As String
    Public Property CAPPROVAL_STATUS_NAME As String
End Class
