' Serializable R_DTOBase-derived result that holds a product code, serial number, error code and
' error description.
Namespace R_Common
    <Serializable()>
    Partial Public Class R_LicenseActivationResult
        Inherits R_DTOBase
        Public PRODUCT_CODE As String
        Public SERIAL_NO As String
        Public ERROR_CODE As String
        Public ERROR_DESC As String
    End Class
End Namespace
