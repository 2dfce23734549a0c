Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02600Back
Imports SAM02600Common

''' <summary>
''' Platforms of SAM02600 (SAM02600Service/SAM02600Service.svc) through SAM02600Cls.
''' </summary>
Public Class SAM02600Service
    Implements ISAM02600Service

    ''' <summary>
    ''' Each request builds its own SAM02600Cls and passes poEntity through to R_GetRecord, so no
    ''' state is kept between calls.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM02600DTO) As SAM02600DTO Implements ISAM02600Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM02600DTO = Nothing
        Try
            loRtn = New SAM02600Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM02600DTO, poCRUDMode As eCRUDMode) As SAM02600DTO Implements ISAM02600Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM02600DTO = Nothing
        Try
            ' poCRUDMode is relayed unchanged; SAM02600Cls.R_Save decides what add and edit do.
            loRtn = New SAM02600Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM02600DTO) Implements ISAM02600Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            ' Delete returns no value, so failure is seen only as an error raised after the Try.
            Call New SAM02600Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class

''' <summary>
''' The platform list of SAM02600 (no context).
''' </summary>
Public Class SAM02600StreamingService
    Implements ISAM02600StreamingService

    Public Function GetData() As Message Implements ISAM02600StreamingService.GetData
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            ' GetData is called without arguments. Its whole result is cut into Byte() chunks of
            ' CHUNK_SIZE, and AsEnumerable hands them to WriteToMessage as a sequence.
            loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of SAM02600DTOnon)(New SAM02600Cls().GetData(), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetData")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' The Catch only records the exception. Without this call a failure would return the
        ' Nothing still held in loRtn.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
