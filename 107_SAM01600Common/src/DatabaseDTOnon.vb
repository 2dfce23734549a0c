''' <summary>
''' A database of the instance: its name (GetDatabaseName) and, for the backup and restore steps,
''' the physical path of its data file, whose folder receives the .bak files.
''' </summary>
<Serializable()>
Public Class DatabaseDTOnon
    Public Property DatabaseName As String
    Public Property DataPhysicalName As String
End Class

''' <summary>
''' A SQL Server instance name (GetServerName).
''' </summary>
<Serializable()>
Public Class ServerDTOnon
    Public Property ServerName As String
End Class
