''' <summary>
''' Anchor type of the messages of GSM00500Back: its namespace and assembly name the resource.
''' </summary>
Public Class Resources_Dummy_Class
End Class
