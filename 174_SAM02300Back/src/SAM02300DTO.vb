Imports R_BackEnd

''' <summary>
''' A generated report as the screen gets and deletes it (by CREPORT_GUID and CUSER_ID).
''' </summary>
<Serializable()>
Public Class SAM02300DTO
    Inherits R_DTOBase

    Public Property CREPORT_GUID As String
    Public Property CUSER_ID As String
    Public Property CPROGRAM_ID As String
    Public Property CPROGRAM_NAME As String
    Public Property CREPORT_NAME As String
    Public Property CREPORT_EXTENSION As String
    Public Property IREPORT_STATUS As Integer
    Public Property DREPORT_PROCESS_DATE As Date?
    Public Property OREPORT_FILE As Byte()
End Class
