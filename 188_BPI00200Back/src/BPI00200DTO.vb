''' <summary>
''' The parameters BPI00200StreamingService reads from the streaming context.
''' </summary>
<Serializable()>
Public Class BPI00200DTO
    Public Property CCOMPANY_ID As String
    Public Property CUSER_ID As String
    Public Property CPROPERTY_ID As String
    Public Property CFILTER_BY As String
    Public Property CFILTER_VALUE As String
    Public Property CLANG_ID As String
End Class
