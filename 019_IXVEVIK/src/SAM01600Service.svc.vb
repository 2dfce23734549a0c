Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar
Public Class SAM01600Service
    Implements ISAM01600Service

    ''' <summary>
    ''' Has no return value, so the outcome of CheckCompany reaches the caller only as an exception.
    ''' That exception is collected here and rethrown by the check after the Try.
    ''' </summary>
    Public Sub CheckCompany(poParam As SAM01600Back.ParameterDTO) Implements ISAM01600Service.CheckCompany
        Dim loEx As R_Common.R_Exception = New R_Common.R_Exception()
        Try
            Dim loCls As New SAM01600Back.SAM01600Cls
            loCls.CheckCompany(poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class
