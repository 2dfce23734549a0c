Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar
Public Class GST0230Service
    Implements IGST0230Service


    ''' <summary>
    ''' Has no parameters and no result; all the work is done in GST0230Cls.sSetPasswordExpired. Any
    ''' exception from it is gathered and then surfaced by the check below.
    ''' </summary>
    Public Sub sSetPasswordExpired() Implements IGST0230Service.sSetPasswordExpired
        Dim loEx As New R_Exception()

        Try
            Dim loCls As New SAM01400Back.GST0230Cls()
            loCls.sSetPasswordExpired()
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

End Class
