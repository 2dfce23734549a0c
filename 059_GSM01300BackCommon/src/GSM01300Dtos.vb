''' <summary>
''' A row of the account sheet GSM01301 imports (sheet "Account", columns A to D).
''' </summary>
<Serializable()>
Public Class ExcelDTO
    Public Property Account_No As String
    Public Property Account_Name As String
    Public Property BSIS As String
    Public Property DbCr As String
End Class

''' <summary>
''' The rows GSM01300's back class streams: codes of the combos, accounts, and properties.
''' </summary>
<Serializable()>
Public Class GSM01300StreamingDto
    Public Property cGlAccountTp As String
    Public Property cGlAccountTpDesc As String
    Public Property cBsIs As String
    Public Property cBsIsDesc As String
    Public Property cDbCr As String
    Public Property cDbCrDesc As String
    Public Property cGlAccountNo As String
    Public Property cGlAccountName As String
    Public Property cCreateBy As String
    Public Property cCreateDate As String
    Public Property cUpdateBy As String
    Public Property cUpdateDate As String
    Public Property cPropertyId As String
    Public Property cPropertyName As String
End Class

''' <summary>
''' A row of GSM01303's chart-of-accounts report.
''' </summary>
<Serializable()>
Public Class GSM01300ReportDTO
    Public Property CGLACCOUNT_NO As String
    Public Property CGLACCOUNT_NAME As String
    Public Property CBSIS As String
    Public Property CDBCR As String
    Public Property CPROPERTY_ID As String
    Public Property CPROPERTY_NAME As String
End Class
