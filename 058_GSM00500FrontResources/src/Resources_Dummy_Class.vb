''' <summary>
''' Declares an empty public class that has no members, state or behavior.
''' </summary>
Public Class Resources_Dummy_Class

End Class
