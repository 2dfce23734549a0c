''' <summary>
''' Groups three strings, LogicalData, LogicalLog and Logical_fs, with no behavior.
''' </summary>
Public Class LogicalDTO

    Public Property LogicalData As String
    Public Property LogicalLog As String
    Public Property Logical_fs As String

End Class
