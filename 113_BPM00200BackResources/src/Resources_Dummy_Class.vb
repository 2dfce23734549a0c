''' <summary>
''' Anchor type of the messages of BPM00200Back: its namespace and assembly name the resource.
''' </summary>
Public Class Resources_Dummy_Class
End Class
