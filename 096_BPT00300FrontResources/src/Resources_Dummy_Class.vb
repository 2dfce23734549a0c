''' <summary>
''' Anchor of this part's texts for R_GetMessage and R_FrontEnd; it has no members.
''' </summary>
Public Class Resources_Dummy_Class
End Class
