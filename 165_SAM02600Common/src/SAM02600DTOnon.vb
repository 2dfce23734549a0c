''' <summary>
''' One streamed row of SAM02600StreamingService.GetData: a platform and its API settings.
''' </summary>
<Serializable()>
Public Class SAM02600DTOnon
    Public Property CPLATFORM_ID As String
    Public Property CPLATFORM_NAME As String
    Public Property CPLATFORM_CUSTOMER_ID As String
    Public Property CPLATFORM_APPLICATION_ID As String
    Public Property CAPI_URL As String
    Public Property CAPI_CLIENT_ID As String
    Public Property CAPI_CLIENT_SECRET As String
End Class
