''' <summary>
''' Serializable data carrier pairing a transaction code and name with a module id and name.
''' </summary>
<Serializable()>
Public Class GSM01000TransProfileDTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cTransactionCode As String
    Public Property cTransactionName As String
    Public Property cModuleId As String
    Public Property cModuleName As String

End Class
