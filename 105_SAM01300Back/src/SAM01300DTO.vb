''' <summary>
''' A session lock (SAT_LOCKING row, one a user and company) as the service reads and deletes it.
''' </summary>
<Serializable()>
Public Class SAM01300DTO
    Inherits R_BackEnd.R_DTOBase

    Public Property CCOMPANY_ID As String
    Public Property CCOMPANY_NAME As String
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CCOMPUTER_ID As String
    Public Property DLOGIN_DATE As Nullable(Of Date)
    Public Property DLAST_ACTIVITY_DATE As Nullable(Of Date)
End Class
