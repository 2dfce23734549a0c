Imports R_Common
Imports R_BackEnd.EmailEngine

''' <summary>
''' E-mail outbox: the host factory needs a class named after IR_EmailEngineService, so this one
''' hands each call to R_EmailEngineBack, which implements the same contract.
''' </summary>
Public Class R_EmailEngineService
    Implements IR_EmailEngineService

    Public Sub Svc_R_EmailEngineLoadData(poData As R_EmailEngineDataPar) Implements IR_EmailEngineService.Svc_R_EmailEngineLoadData
        Dim loEx As New R_Exception

        Try
            Call New R_EmailEngineBack().Svc_R_EmailEngineLoadData(poData)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    Public Function Svc_R_EmailEngineProcessData(podata As R_EmailEngineCommandPar) As String Implements IR_EmailEngineService.Svc_R_EmailEngineProcessData
        Dim loEx As New R_Exception
        Dim lcRtn As String = Nothing

        Try
            lcRtn = New R_EmailEngineBack().Svc_R_EmailEngineProcessData(podata)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return lcRtn
    End Function
End Class
