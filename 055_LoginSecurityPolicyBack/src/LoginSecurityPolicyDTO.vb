' Holds one set of login and password policy settings as a serializable data object with no logic
' of its own. Several settings pair a Boolean flag starting with l with a same-named Int32
' starting with n, kept as separate properties so each can be set without the other.
Imports R_BackEnd

<Serializable>
Public Class LoginSecurityPolicyDTO
    Inherits R_DTOBase

    Public Property cCompanyId As String
    Public Property cUserId As String
    Public Property lMinimumPasswordLength As Boolean
    Public Property nMinimumPasswordLength As Int32
    Public Property lMinimumPasswordAge As Boolean
    Public Property nMinimumPasswordAge As Int32
    ''' <summary>
    ''' Unlike the simpler pairs, this flag goes with an option string, three numbers and an
    ''' effective-date string rather than one same-named value.
    ''' </summary>
    Public Property lMaximumPasswordAge As Boolean
    Public Property cMaximumPasswordAgeOption As String
    Public Property nMaximumPasswordAgeDays As Int32
    Public Property nMaximumPasswordAgeCertainDayOfMonth As Int32
    Public Property nMaximumPasswordAgeMonth As Int32
    Public Property cMaximumPasswordAgeMonthEffectiveDate As String
    Public Property lEnforcePasswordHistory As Boolean
    Public Property nEnforcePasswordHistory As Int32
    ''' <summary>
    ''' The five character-class flags and the user-id flag that follow are independent Booleans;
    ''' nothing here links them to this flag.
    ''' </summary>
    Public Property lComplexity As Boolean
    Public Property lIncludeLetter As Boolean
    Public Property lIncludeUppercase As Boolean
    Public Property lIncludeLowercase As Boolean
    Public Property lIncludeNumber As Boolean
    Public Property lIncludeSpecialCharacter As Boolean
    Public Property lCannotContainUserId As Boolean
    Public Property lAccountLockoutDuration As Boolean
    Public Property nAccountLockoutDuration As Int32
    Public Property lAccountLockoutThreshold As Boolean
    Public Property nAccountLockoutThreshold As Int32
    Public Property lResetAccountLockoutThreshold As Boolean
    Public Property nResetAccountLockoutThreshold As Int32
    Public Property lChooseCompanyAtLoginPage As Boolean
    Public Property cSecurityAndAccountPolicy As String
End Class
