Namespace R_Common
    ''' <summary>
    ''' The login's user and the company's security and account policy, as IR_SecurityPolicyService
    ''' passes them. Same properties as the server's LoginSecurityPolicyDTO, so either maps onto the
    ''' other by name.
    ''' </summary>
    <Serializable()>
    Public Class R_SecurityPolicyDTO
        Inherits R_DTOBase

        ''' <summary>
        ''' These two strings identify the login, while every member after them describes the
        ''' policy.
        ''' </summary>
        Public Property cCompanyId As String
        Public Property cUserId As String
        ''' <summary>
        ''' Most policy settings come as a Boolean followed by an Int32 with the same name after its
        ''' first letter, for example lMinimumPasswordLength and nMinimumPasswordLength.
        ''' </summary>
        Public Property lMinimumPasswordLength As Boolean
        Public Property nMinimumPasswordLength As Int32
        Public Property lMinimumPasswordAge As Boolean
        Public Property nMinimumPasswordAge As Int32
        Public Property lMaximumPasswordAge As Boolean
        ''' <summary>
        ''' Maximum password age has a string option, followed by three numbers (days, a day of the
        ''' month and a month) and an effective date, which is held as a String rather than a date.
        ''' </summary>
        Public Property cMaximumPasswordAgeOption As String
        Public Property nMaximumPasswordAgeDays As Int32
        Public Property nMaximumPasswordAgeCertainDayOfMonth As Int32
        Public Property nMaximumPasswordAgeMonth As Int32
        Public Property cMaximumPasswordAgeMonthEffectiveDate As String
        Public Property lEnforcePasswordHistory As Boolean
        Public Property nEnforcePasswordHistory As Int32
        ''' <summary>
        ''' These Boolean settings have no numeric partner, from lComplexity down to
        ''' lCannotContainUserId.
        ''' </summary>
        Public Property lComplexity As Boolean
        Public Property lIncludeLetter As Boolean
        Public Property lIncludeUppercase As Boolean
        Public Property lIncludeLowercase As Boolean
        Public Property lIncludeNumber As Boolean
        Public Property lIncludeSpecialCharacter As Boolean
        Public Property lCannotContainUserId As Boolean
        ''' <summary>
        ''' Lockout duration, lockout threshold and reset threshold go back to the Boolean and Int32
        ''' pairing.
        ''' </summary>
        Public Property lAccountLockoutDuration As Boolean
        Public Property nAccountLockoutDuration As Int32
        Public Property lAccountLockoutThreshold As Boolean
        Public Property nAccountLockoutThreshold As Int32
        Public Property lResetAccountLockoutThreshold As Boolean
        Public Property nResetAccountLockoutThreshold As Int32
        ''' <summary>
        ''' This Boolean has no numeric partner either, and cSecurityAndAccountPolicy after it is a
        ''' plain string.
        ''' </summary>
        Public Property lChooseCompanyAtLoginPage As Boolean
        Public Property cSecurityAndAccountPolicy As String
    End Class
End Namespace
