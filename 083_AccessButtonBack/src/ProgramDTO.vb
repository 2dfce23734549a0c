Imports R_BackEnd

''' <summary>
''' One program of the user's menu; CBUTTON_ACCESS lists the buttons the user may use in it.
''' </summary>
<Serializable()>
Public Class ProgramDTO
    Inherits R_DTOBase

    Public Property CMENU_ID As String
    Public Property CPROGRAM_ID As String
    Public Property CPROGRAM_NAME As String
    Public Property CBUTTON_ACCESS As String
End Class
