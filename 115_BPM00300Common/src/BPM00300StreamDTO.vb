''' <summary>
''' One row of the BPM00300 lists: a transaction code of a property, or a property of the combo.
''' </summary>
<Serializable()>
Public Class BPM00300StreamDTO
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    Public Property CCODE As String
    Public Property CNAME As String
End Class
