Imports R_BackEnd

''' <summary>
''' An e-mail template as the template editor returns it; CFLAGSAVE ("ADD" or "EDIT") picks the
''' mode of saveData.
''' </summary>
<Serializable()>
Public Class SAM02100DTO
    Inherits R_DTOBase

    Public Property CCOMPANY_ID As String
    Public Property CTEMPLATE_ID As String
    Public Property CTEMPLATE_DESC As String
    Public Property CTEMPLATE_BODY As String
    Public Property CFLAGSAVE As String
    Public Property LHAVE_EMBEDDED As Boolean
End Class
