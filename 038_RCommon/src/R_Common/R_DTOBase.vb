Namespace R_Common
''' <summary>
''' Empty base; derived DTOs need their own Serializable attribute, since it is not inherited.
''' </summary>
<Serializable()> _
Partial Public Class R_DTOBase
End Class
End Namespace
