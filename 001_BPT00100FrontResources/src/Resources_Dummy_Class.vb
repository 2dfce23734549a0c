' Declares an empty public class; the Imports region above it holds nothing.
#Region "Imports"
#End Region

Public Class Resources_Dummy_Class
End Class
