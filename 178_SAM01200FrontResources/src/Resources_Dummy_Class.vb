''' <summary>
''' Marks the assembly of SAM01200's dialogs (multiple users, rapid assignment)'s resources for R_GetMessage and R_FrontEnd.
''' </summary>
Public Class Resources_Dummy_Class
End Class
