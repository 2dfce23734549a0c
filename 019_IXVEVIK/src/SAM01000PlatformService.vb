Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM01000Back

''' <summary>
''' ISAM01000PlatformService through SAM01000PlatformCls; errors are collected and raised as service faults after the Try.
''' </summary>
Public Class SAM01000PlatformService
    Implements ISAM01000PlatformService

    ''' <summary>
    ''' Each platform request uses a new SAM01000PlatformCls, so nothing is shared between calls
    ''' made through this service.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As PlatformDTO) As PlatformDTO Implements ISAM01000PlatformService.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As PlatformDTO = Nothing
        Try
            loRtn = New SAM01000PlatformCls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' The Catch only records the exception. Without this call a failure would silently return
        ' the Nothing still held in loRtn.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As PlatformDTO, poCRUDMode As eCRUDMode) As PlatformDTO Implements ISAM01000PlatformService.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As PlatformDTO = Nothing
        Try
            ' Add versus edit is left to SAM01000PlatformCls.R_Save through the unchanged
            ' poCRUDMode.
            loRtn = New SAM01000PlatformCls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As PlatformDTO) Implements ISAM01000PlatformService.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            ' Call is needed because in Visual Basic a statement cannot start with a New
            ' expression on its own.
            Call New SAM01000PlatformCls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

End Class
