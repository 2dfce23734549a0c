Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02300Back
Imports SAM02300Common

''' <summary>
''' Generated reports of SAM02300 (SAM02300Service/SAM02300Service.svc) through SAM02300Cls.
''' </summary>
Public Class SAM02300Service
    Implements ISAM02300Service

    ''' <summary>
    ''' A new SAM02300Cls per call reads the record keyed by poEntity, and the service keeps no
    ''' state between calls.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM02300DTO) As SAM02300DTO Implements ISAM02300Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM02300DTO = Nothing
        Try
            loRtn = New SAM02300Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM02300DTO, poCRUDMode As eCRUDMode) As SAM02300DTO Implements ISAM02300Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM02300DTO = Nothing
        Try
            ' poCRUDMode goes through untouched; SAM02300Cls.R_Save decides what each mode does.
            loRtn = New SAM02300Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM02300DTO) Implements ISAM02300Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            ' Call is required to run a method on a New expression as a statement. The deleted
            ' record is not returned.
            Call New SAM02300Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class

''' <summary>
''' The report list and one report file of SAM02300.
''' </summary>
Public Class SAM02300StreamingService
    Implements ISAM02300StreamingService

    Public Function GetReportList() As Message Implements ISAM02300StreamingService.GetReportList
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            ' The report list is filtered by the user in the "CUSER_ID" context entry rather than
            ' by a company entry, and is sent as Byte() chunks of CHUNK_SIZE.
            loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of SAM02300DTOnon)(New SAM02300Cls().GetReportList(CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetReportList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function GetByteFile() As Message Implements ISAM02300StreamingService.GetByteFile
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            ' Unlike GetReportList, the file is streamed as SAM02300DTOnon items without chunking
            ' into Byte(). It needs both "CREPORT_GUID" and "CUSER_ID" in the context, so a report
            ' is looked up by its id together with that user.
            loRtn = R_StreamUtility(Of SAM02300DTOnon).WriteToMessage(New SAM02300Cls().GetByteFile(CStr(R_Utility.R_GetStreamingContext("CREPORT_GUID")), CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))).AsEnumerable(), "GetByteFile")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors from either context read or from GetByteFile are raised only here, after the Try.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
