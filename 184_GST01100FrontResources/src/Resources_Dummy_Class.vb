''' <summary>
''' Marks the assembly of GST01100 (approval authorisation)'s resources for R_GetMessage and R_FrontEnd.
''' </summary>
Public Class Resources_Dummy_Class
End Class
