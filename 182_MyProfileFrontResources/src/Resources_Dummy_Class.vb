''' <summary>
''' Marks the assembly of MyProfile (the user's own profile)'s resources for R_GetMessage and R_FrontEnd.
''' </summary>
Public Class Resources_Dummy_Class
End Class
