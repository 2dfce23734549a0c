''' <summary>
''' Names this assembly and namespace to R_Utility.R_GetError; it has no members.
''' </summary>
Public Class Resources_Dummy_Class
End Class
