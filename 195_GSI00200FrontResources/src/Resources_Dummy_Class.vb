''' <summary>
''' Marks the assembly of GSI00200's resources for R_GetMessage and R_FrontEnd.
''' </summary>
Public Class Resources_Dummy_Class
End Class
