' Serializable base class that declares no members of its own.
Namespace R_Common
    <Serializable()>
    Public Class R_BigObjectBase
    End Class
End Namespace
