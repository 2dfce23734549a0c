''' <summary>
''' Serializable code-and-description pair, inheriting the back-end DTO base.
''' </summary>
<Serializable()>
Public Class GSM01010CmbDTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cCode As String
    Public Property cDesc As String

End Class
