Imports R_Common
Imports LoginSecurityPolicyBack

''' <summary>
''' Login and the security and account policy; a new LoginSecurityPolicyCls serves each call. The
''' policy string the client passes is not trusted: the back class reads the policy itself.
''' </summary>
Public Class R_SecurityPolicyService
    Implements IR_SecurityPolicyService

    ''' <summary>
    ''' Each member constructs its own LoginSecurityPolicyCls. Every member except
    ''' Svc_R_GetCurrentDate holds any exception in loEx until after the Try, then rethrows it as a
    ''' service fault.
    ''' </summary>
    Public Function Svc_R_GetSecurityPolicy(poParameter As R_SecurityPolicyDTO) As R_SecurityPolicyDTO Implements IR_SecurityPolicyService.Svc_R_GetSecurityPolicy
        Dim loEx As New R_Exception
        Dim loRtn As R_SecurityPolicyDTO = Nothing

        Try
            loRtn = New LoginSecurityPolicyCls().GetSecurityPolicy(poParameter)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Takes no argument, so the parameter set comes from the back class alone.
    ''' </summary>
    Public Function Svc_R_GetSecurityPolicyParameter() As R_SecurityPolicyParameterDTO Implements IR_SecurityPolicyService.Svc_R_GetSecurityPolicyParameter
        Dim loEx As New R_Exception
        Dim loRtn As R_SecurityPolicyParameterDTO = Nothing

        Try
            loRtn = New LoginSecurityPolicyCls().GetSecurityPolicyParameter()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Only company, user and hashed password reach CheckPasswordHistory. Since the conversion
    ''' throws on error, a False reply always comes from the back and never from the unassigned
    ''' default of llRtn.
    ''' </summary>
    Public Function Svc_R_CheckPasswordHistory(pcCompanyId As String, pcUserId As String, pcHashPassword As String, pcSecurityAndAccountPolicy As String) As Boolean Implements IR_SecurityPolicyService.Svc_R_CheckPasswordHistory
        Dim loEx As New R_Exception
        Dim llRtn As Boolean

        Try
            llRtn = New LoginSecurityPolicyCls().CheckPasswordHistory(pcCompanyId, pcUserId, pcHashPassword)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function

    ''' <summary>
    ''' There is no R_Exception wrapper here, so an exception from GetCurrentDate leaves the method
    ''' as thrown rather than through ConvertAndThrowToServiceExceptionIfErrors.
    ''' </summary>
    Public Function Svc_R_GetCurrentDate() As String Implements IR_SecurityPolicyService.Svc_R_GetCurrentDate
        Return New LoginSecurityPolicyCls().GetCurrentDate()
    End Function

    ''' <summary>
    ''' As with the duration reset below, the policy string is dropped and only company and user are
    ''' passed on.
    ''' </summary>
    Public Sub Svc_R_ResetAccountLockoutThreshold(pcCompanyId As String, pcUserId As String, pcSecurityAndAccountPolicy As String) Implements IR_SecurityPolicyService.Svc_R_ResetAccountLockoutThreshold
        Dim loEx As New R_Exception

        Try
            Call New LoginSecurityPolicyCls().ResetAccountLockoutThreshold(pcCompanyId, pcUserId)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' This has the same shape as the threshold reset; only the back method called differs.
    ''' </summary>
    Public Sub Svc_R_ResetAccountLockoutDuration(pcCompanyId As String, pcUserId As String, pcSecurityAndAccountPolicy As String) Implements IR_SecurityPolicyService.Svc_R_ResetAccountLockoutDuration
        Dim loEx As New R_Exception

        Try
            Call New LoginSecurityPolicyCls().ResetAccountLockoutDuration(pcCompanyId, pcUserId)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Both the new and the current password arrive already hashed, and both go to UpdatePassword
    ''' together with the DTO.
    ''' </summary>
    Public Sub Svc_R_UpdatePassword(poParameter As R_SecurityPolicyDTO, pcHashPassword As String, pcHashCurrentPassword As String) Implements IR_SecurityPolicyService.Svc_R_UpdatePassword
        Dim loEx As New R_Exception

        Try
            Call New LoginSecurityPolicyCls().UpdatePassword(poParameter, pcHashPassword, pcHashCurrentPassword)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The answer is SecurityPolicyLogon's result. As with the history check, False is a real
    ''' reply, because an error raises a fault instead.
    ''' </summary>
    Public Function Svc_R_SecurityPolicyLogon(poParameter As R_SecurityPolicyDTO, pcHashPassword As String) As Boolean Implements IR_SecurityPolicyService.Svc_R_SecurityPolicyLogon
        Dim loEx As New R_Exception
        Dim llRtn As Boolean

        Try
            llRtn = New LoginSecurityPolicyCls().SecurityPolicyLogon(poParameter, pcHashPassword)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return llRtn
    End Function

    ''' <summary>
    ''' Takes R_SecurityPolicyParameterDTO, the type Svc_R_GetSecurityPolicyParameter returns, plus
    ''' company, user and password. All four are forwarded to LoginValidation in that order.
    ''' </summary>
    Public Sub Svc_R_LoginValidation(poParam As R_SecurityPolicyParameterDTO, pcCompId As String, pcUserId As String, pcPassword As String) Implements IR_SecurityPolicyService.Svc_R_LoginValidation
        Dim loEx As New R_Exception

        Try
            Call New LoginSecurityPolicyCls().LoginValidation(poParam, pcCompId, pcUserId, pcPassword)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class
