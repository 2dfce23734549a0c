''' <summary>
''' One translatable row of the caller's table: up to five key fields and values, the code and
''' description fields, and its translation in the foreign language (record of GSM05005Service).
''' </summary>
<Serializable()>
Public Class GSM05005DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property cCompanyId As String
    Public Property cTableName As String
    Public Property cKeyField1 As String
    Public Property cKeyField2 As String
    Public Property cKeyField3 As String
    Public Property cKeyField4 As String
    Public Property cKeyField5 As String
    Public Property cKeyValue1 As String
    Public Property cKeyValue2 As String
    Public Property cKeyValue3 As String
    Public Property cKeyValue4 As String
    Public Property cKeyValue5 As String
    Public Property cCodeFields As String
    Public Property cDescField As String
    Public Property cForeignLanguage As String
    Public Property cKeyId As String
    Public Property cCode As String
    Public Property cDescription As String
    Public Property cTranslation As String
    Public Property cClassId As String
    Public Property cClassApplication As String
    Public Property cLookUpSenderFlag As String
    Public Property cCreateBy As String
    Public Property cUpdateBy As String
End Class

''' <summary>
''' Row of the translation list (getRefreshData).
''' </summary>
<Serializable()>
Public Class GSM05005StreamDTO
    Public Property cKeyId As String
    Public Property cCode As String
    Public Property cDescription As String
    Public Property cTranslation As String
End Class
