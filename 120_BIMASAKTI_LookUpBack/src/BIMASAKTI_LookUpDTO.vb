''' <summary>The lookup service's parameter as the client's proxy sends it (BIMASAKTI_LookUpStreamingServiceRef).</summary>
<Serializable()>
Public Class ParameterDTO
    Public Property _CCODE As String
    Public Property _CCOMPANY_ID As String
    Public Property _CLANG_ID As String
    Public Property _CLOOKUPSENDERFLAG As String
    Public Property _CPROPERTY_ID As String
    Public Property _CTENANT_ID As String
    Public Property _CTRANSACTION_CODE As String
    Public Property _CUSER_ID As String
    Public Property _LWITH_CHILD As Boolean
End Class

''' <summary>A combo entry: code and description.</summary>
<Serializable()>
Public Class cmbBoxDTO
    Public Property _CCODE As String
    Public Property _CDESC As String
    Public Property _ICODE As Integer
    Public Property _LCODE As Boolean
    Public Property _NCODE As Decimal
End Class

''' <summary>The filter of the unit lookup.</summary>
<Serializable()>
Public Class LookUpUnitDTO
    Public Property _CLANG_ID As String
    Public Property _CPROPERTY_ID As String
    Public Property _CTENANT_ID As String
End Class
