''' <summary>
''' One item of a combo: CCODE is the value, CDESC the text shown.
''' </summary>
<Serializable()>
Public Class ComboBoxDTO
    Public Property CCODE As String
    Public Property CDESC As String
End Class
