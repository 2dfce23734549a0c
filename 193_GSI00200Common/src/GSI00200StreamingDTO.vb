''' <summary>
''' One row of a GSI00200 stream: a module of the combo (cCodeModule, cDescModule) or one changed
''' field of the changes log, its date as server text (cAuditDate, yyyyMMdd HH:mm:ss) that the screen
''' turns into dAuditDate.
''' </summary>
<Serializable()>
Public Class GSI00200StreamingDTO
    Public Property cCodeModule As String
    Public Property cDescModule As String
    Public Property cRecid As String
    Public Property cUserId As String
    Public Property cActionFlag As String
    Public Property cAuditDate As String
    Public Property dAuditDate As Date?
    Public Property cInfoValue As String
    Public Property cFieldId As String
    Public Property cReference As String
    Public Property cOldValue As String
    Public Property cNewValue As String
End Class

''' <summary>
''' One changed field found by the key and reference values of a record (RSP_GET_CHGBYREF).
''' </summary>
<Serializable()>
Public Class RSP_GET_CHGBYREF_DTO
    Public Property CRECID As String
    Public Property CUSER_ID As String
    Public Property CACTION_FLAG As String
    Public Property DAUDIT_DATE As Date
    Public Property CINFO_VALUE As String
    Public Property CFIELD_ID As String
    Public Property CREFERENCE As String
    Public Property COLD_VALUE As String
    Public Property CNEW_VALUE As String
End Class
