''' <summary>
''' Serializable wrapper that carries a single database name and nothing else.
''' </summary>
<Serializable()>
Public Class DatabaseDTO

    Public Property DatabaseName As String

End Class
