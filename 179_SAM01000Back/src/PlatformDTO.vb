Imports R_BackEnd

''' <summary>
''' A company's platform of one type as the dialog gets, saves and deletes it; CUSER_ID and CDATENOW
''' (yyyy-MM-dd HH:mm:ss) are the user and time of the save.
''' </summary>
<Serializable()>
Public Class PlatformDTO
    Inherits R_DTOBase

    Public Property CCOMPANY_ID As String
    Public Property CPLATFORM_TYPE As String
    Public Property CPLATFORM_TYPE_NAME As String
    Public Property CPLATFORM_ID As String
    Public Property CPLATFORM_NAME As String
    Public Property CASSEMBLY_NAME As String
    Public Property LVERIFICATION_SERVICE As Boolean
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Date
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Date
    Public Property CUSER_ID As String
    Public Property CDATENOW As String
End Class

''' <summary>
''' A row of the platform list, streamed as XML under this class name.
''' </summary>
Public Class PlatformDTOnon
    Public Property CPLATFORM_TYPE As String
    Public Property CPLATFORM_ID As String
End Class
