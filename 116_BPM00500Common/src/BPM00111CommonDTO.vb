''' <summary>
''' One candidate approver of the BPM00111 multiple assignment; the selected ones go to the batch.
''' </summary>
<Serializable()>
Public Class BPM00111CommonDTO
    Public Property LSELECTED As Integer
    Public Property CAPPROVAL_USER As String
    Public Property CUSER_NAME As String
End Class
