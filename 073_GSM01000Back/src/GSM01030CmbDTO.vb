''' <summary>
''' Serializable pair whose cCodeBool holds a Boolean alongside a description.
''' </summary>
<Serializable()>
Public Class GSM01030CmbDTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cCodeBool As Boolean
    Public Property cDesc As String
End Class
