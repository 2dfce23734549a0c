''' <summary>
''' Base of the back DTOs; its data contract is R_DTOBase in the R_BackEnd namespace, as the
''' service references of the fronts expect.
''' </summary>
<Serializable()>
Public Class R_DTOBase
    Inherits R_Common.R_DTOBase
End Class
