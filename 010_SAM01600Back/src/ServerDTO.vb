''' <summary>
''' Serializable carrier for a single server name string, nothing more.
''' </summary>
<Serializable()>
Public Class ServerDTO

    Public Property ServerName As String

End Class
