''' <summary>
''' Holds a single server name string, with no other data or behavior.
''' </summary>
Public Class FileListDTO

    Public Property ServerName As String

End Class
