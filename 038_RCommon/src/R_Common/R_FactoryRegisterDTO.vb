' Describes where R_Factory loads a class from; namespace and class name default to empty.
Namespace R_Common
Public Class R_FactoryRegisterDTO
    Public Property DllDirectory As String
    Public Property DllName As String
    Public Property DllClassName As String = ""
    Public Property DllNameSpace As String = ""
End Class
End Namespace
