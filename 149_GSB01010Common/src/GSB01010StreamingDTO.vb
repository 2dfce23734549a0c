''' <summary>
''' A data code that the current property receives from its source property, with its description.
''' </summary>
<Serializable()>
Public Class GSB01010StreamingDTO
    Public Property CDATA_CODE As String
    Public Property CDATA_DESC As String
End Class
