''' <summary>
''' Groups four string keys: property, transaction code, reference date and reference number.
''' </summary>
Public Class GetEformDetailPar
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
End Class
