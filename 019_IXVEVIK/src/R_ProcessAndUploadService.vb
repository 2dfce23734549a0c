Imports R_Common
Imports R_BackEnd

''' <summary>
''' Chunked upload, then the attach, process-file or batch plug-in named by the client; each call
''' goes to the shared R_ProcessAndUploadBack methods.
''' </summary>
Public Class R_ProcessAndUploadService
    Implements IR_ProcessAndUploadService

    ''' <summary>
    ''' All five members call shared methods of R_ProcessAndUploadBack and differ only in their
    ''' parameter and result types. Each turns a collected error into a service fault before
    ''' returning.
    ''' </summary>
    Public Sub Svc_R_DeleteUpload(poData As R_UploadData) Implements IR_ProcessAndUploadService.Svc_R_DeleteUpload
        Dim loEx As New R_Exception

        Try
            R_ProcessAndUploadBack.R_DeleteUpload(poData)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Takes one R_UploadData per call, so a chunked upload arrives as a series of these calls,
    ''' each forwarded without inspection.
    ''' </summary>
    Public Sub Svc_R_UploadData(poData As R_UploadData) Implements IR_ProcessAndUploadService.Svc_R_UploadData
        Dim loEx As New R_Exception

        Try
            R_ProcessAndUploadBack.R_UploadData(poData)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Takes an R_UploadCommand rather than R_UploadData and forwards it to R_ProcessData.
    ''' </summary>
    Public Sub Svc_R_ProcessData(podata As R_UploadCommand) Implements IR_ProcessAndUploadService.Svc_R_ProcessData
        Dim loEx As New R_Exception

        Try
            R_ProcessAndUploadBack.R_ProcessData(podata)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The monitoring and error queries share R_UploadAndProcessKey as their parameter, so the same
    ''' key serves both.
    ''' </summary>
    Public Function Svc_R_MonitoringProcess(poMonitorParam As R_UploadAndProcessKey) As R_MonitoringReturn Implements IR_ProcessAndUploadService.Svc_R_MonitoringProcess
        Dim loEx As New R_Exception
        Dim loRtn As R_MonitoringReturn = Nothing

        Try
            loRtn = R_ProcessAndUploadBack.R_MonitoringProcess(poMonitorParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' A failed query reaches the client as a fault; a successful one returns the list from
    ''' R_GetErrorProcess unchanged.
    ''' </summary>
    Public Function Svc_R_GetErrorProcess(poErrorStatusParam As R_UploadAndProcessKey) As List(Of R_ErrorStatusReturn) Implements IR_ProcessAndUploadService.Svc_R_GetErrorProcess
        Dim loEx As New R_Exception
        Dim loRtn As List(Of R_ErrorStatusReturn) = Nothing

        Try
            loRtn = R_ProcessAndUploadBack.R_GetErrorProcess(poErrorStatusParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
