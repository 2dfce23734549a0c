''' <summary>
''' The property (CCOMPANY_ID) and data code of a synchronisation; its data contract is GSB01010DTO
''' in the GSB01010Back namespace, as 035's proxy expects.
''' </summary>
<Serializable()>
Public Class GSB01010DTO
    Inherits R_BackEnd.R_DTOBase

    Public Property CCOMPANY_ID As String
    Public Property CDATA_CODE As String
    Public Property CDATA_DESC As String
    Public Property CLANG_ID As String
    Public Property CUSER_ID As String
End Class
