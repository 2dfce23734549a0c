' Serializable record carrying a login-page company-choice flag and a security policy string.
Namespace R_Common
<Serializable> _
Public Class R_SecurityPolicyParameterDTO
	Property lChooseCompanyAtLoginPage As Boolean
	Property cSecurityAndAccountPolicy As String
End Class
End Namespace
