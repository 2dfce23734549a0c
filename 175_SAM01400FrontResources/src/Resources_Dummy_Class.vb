''' <summary>
''' Marks the assembly of SAM01400 (system parameters) and GST0200-GST0230 (security policies)'s resources for R_GetMessage and R_FrontEnd.
''' </summary>
Public Class Resources_Dummy_Class
End Class
