''' <summary>
''' One streamed row of SAM00100StreamingService: a currency (getCurrList, read by SAM00100) or a
''' rate type (getListRateType, read by SAM00120); the fields of the other kind stay empty.
''' </summary>
<Serializable()>
Public Class SAM00100StreamingDTO
    Public Property CCURRENCY_CODE As String
    Public Property CCURRENCY_NAME As String
    Public Property CCURRENCY_SYMBOL As String
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Nullable(Of Date)
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Nullable(Of Date)

    Public Property cRateTypeCode As String
    Public Property cRateTypeDesc As String
    Public Property cCreateBy As String
    Public Property dCreateDate As Date
    Public Property cUpdateBy As String
    Public Property dUpdateDate As Date
End Class
