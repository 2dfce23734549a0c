''' <summary>
''' Serializable holder for three string properties: CCODE, CNAME and CID.
''' </summary>
<Serializable()>
Public Class ComboBoxDTO
    Public Property CCODE As String
    Public Property CNAME As String
    Public Property CID As String
End Class
