' Holds one parameter as an identifier and its value, both strings.
Imports R_BackEnd

<Serializable>
Public Class ParameterDTO
    Inherits R_DTOBase

    Public Property cParameterId As String
    Public Property cParameterValue As String
End Class
