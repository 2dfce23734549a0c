' Exposes license activation and license checks as service operations, each constructing a new
' R_LicenseActivationBack per call and passing the R_LicenseActivationDTO straight to it. Any
' exception is collected into an R_Exception and run through
' ConvertAndThrowToServiceExceptionIfErrors, so loRtn is returned only after that step and stays
' Nothing if the back-end call threw.
Imports R_Common
Imports R_BackEnd
Imports System.ServiceModel

Public Class R_LicenseActivationService
    Implements IR_LicenseActivationService

    Public Function Svc_R_CheckActivation(poParameter As R_LicenseActivationDTO) As R_LicenseActivationResult Implements IR_LicenseActivationService.Svc_R_CheckActivation
        Dim lcEx As New R_Exception
        Dim loRtn As R_LicenseActivationResult = Nothing

        Try
            loRtn = New R_LicenseActivationBack().fCheckActivation(poParameter)
        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_CheckLicense(poParameter As R_LicenseActivationDTO) As R_LicenseActivationResult Implements IR_LicenseActivationService.Svc_R_CheckLicense
        Dim lcEx As New R_Exception
        Dim loRtn As R_LicenseActivationResult = Nothing

        Try
            loRtn = New R_LicenseActivationBack().fCheckLicense(poParameter)
        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

End Class
