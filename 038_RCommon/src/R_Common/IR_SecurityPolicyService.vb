' Declares a WCF contract covering password and account-lockout policy: reading the policy and its
' parameters, checking and changing passwords, resetting lockout state and validating logons.
' Several calls identify the account by company ID, user ID and a policy value, all passed as
' plain strings.
Imports System.ServiceModel

Namespace R_Common
    <R_BindingMode(eBindingMode.Regular)>
    <ServiceContract()>
    Public Interface IR_SecurityPolicyService
        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Function Svc_R_GetSecurityPolicy(poParameter As R_SecurityPolicyDTO) As R_SecurityPolicyDTO

        ''' <summary>
        ''' Takes no arguments; its result type is the same one that the login validation call
        ''' accepts.
        ''' </summary>
        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_GetSecurityPolicyParameter() As R_SecurityPolicyParameterDTO

        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Function Svc_R_CheckPasswordHistory(pcCompanyId As String, pcUserId As String, pcHashPassword As String, pcSecurityAndAccountPolicy As String) As Boolean

        ''' <summary>
        ''' The date comes back as a string, so callers must parse it themselves.
        ''' </summary>
        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_GetCurrentDate() As String

        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Sub Svc_R_ResetAccountLockoutThreshold(pcCompanyId As String, pcUserId As String, pcSecurityAndAccountPolicy As String)

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Sub Svc_R_ResetAccountLockoutDuration(pcCompanyId As String, pcUserId As String, pcSecurityAndAccountPolicy As String)

        ''' <summary>
        ''' Takes the new and current password values as two separate string arguments.
        ''' </summary>
        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Sub Svc_R_UpdatePassword(poParameter As R_SecurityPolicyDTO, pcHashPassword As String, pcHashCurrentPassword As String)

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_SecurityPolicyLogon(poParameter As R_SecurityPolicyDTO, pcHashPassword As String) As Boolean

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Sub Svc_R_LoginValidation(poParam As R_SecurityPolicyParameterDTO, pcCompId As String, pcUserId As String, pcPassword As String)
    End Interface
End Namespace
