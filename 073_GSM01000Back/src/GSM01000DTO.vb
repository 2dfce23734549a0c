''' <summary>
''' One transaction code's numbering and approval setup (GSM_TRANSACTION_CODE), as GSM01000Cls
''' displays and saves it; its data contract is GSM01000DTO in the GSM01000Back namespace, as 040's
''' proxy expects.
''' </summary>
<Serializable()>
Public Class GSM01000DTO
    Inherits R_BackEnd.R_DTOBase

    ''' <summary>
    ''' The class is marked Serializable and no member is renamed for the wire, so each property
    ''' name, in upper case or with a lower-case type letter, is part of the serialized form and
    ''' must be kept.
    ''' </summary>
    Public Property CPROPERTY_ID As String
    Public Property CTHIRD_PARTY_API_URL As String
    Public Property CTHIRD_PARTY_VIEW_URL As String
    Public Property cApprovalMode As String
    Public Property cCompanyId As String
    Public Property cDeptCode As String
    Public Property cDeptDelim As String
    Public Property cModuleName As String
    Public Property cNumberDelim As String
    Public Property cPeriodDelim As String
    Public Property cPeriodMode As String
    Public Property cPrefix As String
    Public Property cPrefixDelim As String
    Public Property cSequence01 As String
    Public Property cSequence02 As String
    Public Property cSequence03 As String
    Public Property cSequence04 As String
    Public Property cSuffix As String
    Public Property cTransDelim As String
    Public Property cTransactionCode As String
    Public Property cTransactionName As String
    Public Property cUpdateBy As String
    Public Property cUserId As String
    ''' <summary>
    ''' Date is a value type, so an unset update date holds the Date default and is never Nothing.
    ''' </summary>
    Public Property dUpdateDate As Date
    ''' <summary>
    ''' Integer and Boolean members default to 0 and False when a sender leaves them unset.
    ''' </summary>
    Public Property iNumberLength As Integer
    Public Property lApprovalDept As Boolean
    Public Property lApprovalFlag As Boolean
    Public Property lDeptMode As Boolean
    Public Property lFlagChangeApproval As Boolean
    Public Property lFlagChangeNumbering As Boolean
    Public Property lIncrementFlag As Boolean
    Public Property lTransactionMode As Boolean
    Public Property lUseThirdParty As Boolean
End Class
