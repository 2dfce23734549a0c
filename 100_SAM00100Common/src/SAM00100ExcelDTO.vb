''' <summary>
''' One sheet row of the currency upload (SAM00110), sent as the batch's BigObject to
''' SAM00100Back.SAM00100Cls.
''' </summary>
<Serializable()>
Public Class SAM00100ExcelDTO
    Public Property CCURRENCY_CODE As String
    Public Property CCURRENCY_NAME As String
End Class
