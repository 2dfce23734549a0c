''' <summary>
''' One account of the chart of accounts (GSB_COA) with the codes and texts 009's screens fill; its
''' data contract is GSM01300DTO in the GSM01300Back namespace, as 009's proxy expects. Dates travel
''' as text (yyyyMMdd HH:mm:ss) in cCreateDate / cUpdateDate.
''' </summary>
<Serializable()>
Public Class GSM01300DTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cBsIs As String
    Public Property cBsIsDesc As String
    Public Property cCompanyId As String
    Public Property cCreateBy As String
    Public Property cCreateDate As String
    Public Property cDataCode As String
    Public Property cDbCr As String
    Public Property cDbCrDesc As String
    Public Property cFlag As String
    Public Property cFrAcno As String
    Public Property cGlAccountName As String
    Public Property cGlAccountNo As String
    Public Property cGlAccountTp As String
    Public Property cGlAccountTpDesc As String
    Public Property cLangId As String
    Public Property cPropertyId As String
    Public Property cPropertyName As String
    Public Property cRecid As String
    Public Property cToAcno As String
    Public Property cUpdateBy As String
    Public Property cUpdateDate As String
    Public Property cUserId As String
    Public Property dCreateDate As Date
    Public Property dUpdateDate As Date
    Public Property lCGlAccountBS As Boolean
    Public Property lCGlAccountIS As Boolean
    Public Property lDestination As Boolean
    Public Property lPrtAsgn As Boolean
    Public Property lPrtByprop As Boolean
    Public Property nSortBy As Decimal
End Class
