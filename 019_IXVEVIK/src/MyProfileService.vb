Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports MyProfileBack

''' <summary>
''' IMyProfileService through MyProfileCls; errors are collected and raised as service faults after the Try.
''' </summary>
Public Class MyProfileService
    Implements IMyProfileService

    ''' <summary>
    ''' Each call builds its own MyProfileCls, so no instance is shared between requests. The
    ''' conversion after the Try throws when loEx holds an error, so Return is reached only on
    ''' success, carrying whatever R_GetRecord gave.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As MyProfileDTO) As MyProfileDTO Implements IMyProfileService.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As MyProfileDTO = Nothing
        Try
            loRtn = New MyProfileCls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' poCRUDMode is passed through unchanged, and the reply is the entity R_Save returns, not
    ''' poEntity.
    ''' </summary>
    Public Function Svc_R_Save(poEntity As MyProfileDTO, poCRUDMode As eCRUDMode) As MyProfileDTO Implements IMyProfileService.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As MyProfileDTO = Nothing
        Try
            loRtn = New MyProfileCls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' With nothing to return, success is simply the absence of a fault.
    ''' </summary>
    Public Sub Svc_R_Delete(poEntity As MyProfileDTO) Implements IMyProfileService.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New MyProfileCls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

End Class
