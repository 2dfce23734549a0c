''' <summary>
''' Serializable code-and-description pair with an extra Boolean flag.
''' </summary>
<Serializable()>
Public Class GSM01020CmbDTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cCode As String
    Public Property cDesc As String
    Public Property lEveryoneFlag As Boolean

End Class
