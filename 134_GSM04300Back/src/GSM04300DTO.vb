Imports System.Runtime.Serialization

''' <summary>
''' Parameter and reply of the product operations (currency, checks, activate, request masters),
''' with the members and contract of the front's GSM04300RegularServiceRef.GSM04300DTO.
''' </summary>
<DataContract()>
Public Class GSM04300DTO
    ''' <summary>
    ''' CCREATED_COMPANY_ID and cCreatedCompanyId are two separate data members. The data contract
    ''' serializer matches element names exactly, so a peer that fills one of them leaves the other
    ''' at Nothing.
    ''' </summary>
    <DataMember()> Public Property CCREATED_COMPANY_ID As String
    ''' <summary>
    ''' Upper-case and camel-case member names sit side by side here. Renaming any member changes
    ''' its element name on the wire and breaks the contract that the front's GSM04300DTO shares
    ''' with this class.
    ''' </summary>
    <DataMember()> Public Property CLOCAL_CURRENCY_CODE As String
    <DataMember()> Public Property cCompanyId As String
    <DataMember()> Public Property cComplexId As String
    <DataMember()> Public Property cCreateBy As String
    <DataMember()> Public Property cCreatedCompanyId As String
    <DataMember()> Public Property cDeptCode As String
    <DataMember()> Public Property cFrCode As String
    <DataMember()> Public Property cJrnGrpCode As String
    <DataMember()> Public Property cLanguageId As String
    <DataMember()> Public Property cProductId As String
    <DataMember()> Public Property cProductName As String
    <DataMember()> Public Property cReqMasterCode As String
    <DataMember()> Public Property cToCode As String
    <DataMember()> Public Property cUnit1 As String
    <DataMember()> Public Property cUnit2 As String
    <DataMember()> Public Property cUnit3 As String
    <DataMember()> Public Property cUpc As String
    <DataMember()> Public Property cUpdateBy As String
    <DataMember()> Public Property cUserId As String
    ''' <summary>
    ''' dCreateDate and dUpdateDate are non-nullable Date. When the element is missing from a
    ''' message, they keep Date's default of Date.MinValue rather than becoming Nothing.
    ''' </summary>
    <DataMember()> Public Property dCreateDate As Date
    <DataMember()> Public Property dUpdateDate As Date
    ''' <summary>
    ''' Because iPurchaseUnit is a Byte, it only holds 0 through 255. Assigning a larger or negative
    ''' number to it throws an OverflowException.
    ''' </summary>
    <DataMember()> Public Property iPurchaseUnit As Byte
    <DataMember()> Public Property iwInactive As Integer
    <DataMember()> Public Property lActiveFlag As Boolean
    ''' <summary>
    ''' The conversion factors are Decimal, so they keep exact base-10 values. The product DTO below
    ''' calls them nConvFact1 and nConvFact2, so a copy between the two classes by member name would
    ''' not carry them across.
    ''' </summary>
    <DataMember()> Public Property nConvFactor1 As Decimal
    <DataMember()> Public Property nConvFactor2 As Decimal
    ''' <summary>
    ''' A byte array serializes as one base64 text element. The whole photo therefore travels inside
    ''' every message that carries this DTO.
    ''' </summary>
    <DataMember()> Public Property oPhoto As Byte()
End Class

''' <summary>
''' A product of a company as the screen gets, saves and deletes it (GSM_PRODUCT with the names of
''' its journal group, category, sub-category and taxes); cUserId is the user of the save.
''' </summary>
<DataContract()>
Public Class GSM04300ConDTO
    Inherits R_BackEnd.R_DTOBase

    <DataMember()> Public Property cCategoryCode As String
    <DataMember()> Public Property cCategoryDesc As String
    <DataMember()> Public Property cCompanyId As String
    <DataMember()> Public Property cCreateBy As String
    ''' <summary>
    ''' The text stamps cCreatedDate, cCreatedTime, cUpdatedDate and cUpdateTime are separate
    ''' members from dCreateDate and dUpdateDate. Nothing in this class keeps the text and Date
    ''' forms in step.
    ''' </summary>
    <DataMember()> Public Property cCreatedDate As String
    <DataMember()> Public Property cCreatedTime As String
    <DataMember()> Public Property cJrnGrpCode As String
    <DataMember()> Public Property cJrnGrpName As String
    ''' <summary>
    ''' The last-activity dates are plain strings. No date parsing happens on deserialization, so
    ''' their format is whatever the filling code wrote.
    ''' </summary>
    <DataMember()> Public Property cLastIssueDate As String
    <DataMember()> Public Property cLastMoveDate As String
    <DataMember()> Public Property cLastPurchaseDate As String
    <DataMember()> Public Property cLastRecalculateBy As String
    <DataMember()> Public Property cLastRecalculateDate As String
    <DataMember()> Public Property cLastReceivedDate As String
    <DataMember()> Public Property cLastStakeDate As String
    <DataMember()> Public Property cMode As String
    <DataMember()> Public Property cProductId As String
    <DataMember()> Public Property cProductName As String
    <DataMember()> Public Property cProductNameAlias As String
    ''' <summary>
    ''' cPurchaseUnit (text) and iPurchaseUnit (Byte) are independent members, and neither one is
    ''' derived from the other here.
    ''' </summary>
    <DataMember()> Public Property cPurchaseUnit As String
    <DataMember()> Public Property cSCategoryCode As String
    <DataMember()> Public Property cSCategoryDesc As String
    <DataMember()> Public Property cTaxCode1 As String
    <DataMember()> Public Property cTaxCode2 As String
    <DataMember()> Public Property cTaxName1 As String
    <DataMember()> Public Property cTaxName2 As String
    <DataMember()> Public Property cUnit1 As String
    <DataMember()> Public Property cUnit2 As String
    <DataMember()> Public Property cUnit3 As String
    <DataMember()> Public Property cUnitRecipe As String
    <DataMember()> Public Property cUnitStake As String
    <DataMember()> Public Property cUpc As String
    <DataMember()> Public Property cUpdateBy As String
    <DataMember()> Public Property cUpdateTime As String
    <DataMember()> Public Property cUpdatedDate As String
    <DataMember()> Public Property cUserId As String
    <DataMember()> Public Property dCreateDate As Date
    <DataMember()> Public Property dUpdateDate As Date
    ''' <summary>
    ''' iLeadTime is a Byte, the same as iPurchaseUnit, so values above 255 cannot be stored.
    ''' </summary>
    <DataMember()> Public Property iLeadTime As Byte
    <DataMember()> Public Property iPurchaseUnit As Byte
    <DataMember()> Public Property lActiveFlag As Boolean
    <DataMember()> Public Property lBuyFlag As Boolean
    <DataMember()> Public Property lInFlag As Boolean
    <DataMember()> Public Property lOutFlag As Boolean
    <DataMember()> Public Property lTaxFlag As Boolean
    ''' <summary>
    ''' All quantity, cost and price members are Decimal, so sums of them add up without binary
    ''' rounding drift.
    ''' </summary>
    <DataMember()> Public Property nAvailInFut As Decimal
    <DataMember()> Public Property nConvFact1 As Decimal
    <DataMember()> Public Property nConvFact2 As Decimal
    <DataMember()> Public Property nConvFactRecipe As Decimal
    <DataMember()> Public Property nConvFactStake As Decimal
    <DataMember()> Public Property nIncoming As Decimal
    <DataMember()> Public Property nLastIssueCost As Decimal
    <DataMember()> Public Property nLastPurchasePrice As Decimal
    <DataMember()> Public Property nLastReceivedPrice As Decimal
    <DataMember()> Public Property nOutGoing As Decimal
    <DataMember()> Public Property nQtyMaximum As Decimal
    <DataMember()> Public Property nQtyMinimum As Decimal
    <DataMember()> Public Property nQtyOnHand As Decimal
    <DataMember()> Public Property nQtyOrder As Decimal
    <DataMember()> Public Property nQtyPreIn As Decimal
    <DataMember()> Public Property nQtyPreOut As Decimal
    <DataMember()> Public Property nQtyReorder As Decimal
    <DataMember()> Public Property nQtyReserve As Decimal
    <DataMember()> Public Property nReplacementCost As Decimal
    <DataMember()> Public Property nValueOnHand As Decimal
    <DataMember()> Public Property nYieldPCT As Decimal
    <DataMember()> Public Property oPhoto As Byte()
End Class
