''' <summary>
''' Marks the assembly of SAM01000 (company platforms)'s resources for R_GetMessage and R_FrontEnd.
''' </summary>
Public Class Resources_Dummy_Class
End Class
