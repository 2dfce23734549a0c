''' <summary>
''' One row of the BPM00100 lists: properties, users of a property, user and language combos and
''' the approval rules of an activity. Each list fills only its own columns.
''' </summary>
<Serializable()>
Public Class BPM00100StreamDTO
    Public Property CPROPERTY_ID As String
    Public Property CPROPERTY_NAME As String
    Public Property CCODE As String
    Public Property CNAME As String
    Public Property CUSER_ID As String
    Public Property LTIME_LIMITATION As Boolean
    Public Property CSTART_DATE As String
    Public Property CEND_DATE As String
    Public Property IAPPROVAL_MODE As Integer
    Public Property CAPPROVAL_USER As String
End Class
