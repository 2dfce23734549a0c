Imports R_BackEnd

''' <summary>
''' The system parameters SAM01400 gets and saves: GST_PARAMETER rows by ID.
''' </summary>
<Serializable()>
Public Class SAM01400DTO
    Inherits R_DTOBase

    Public Property oGST0100DTOCollection As List(Of SAM01400DTOCollection)
End Class

<Serializable()>
Public Class SAM01400DTOCollection
    Inherits R_DTOBase

    Public Property CPARAMETER_ID As String
    Public Property CPARAMETER_VALUE As String
End Class
