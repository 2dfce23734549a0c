Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02500Back
Imports SAM02500Common

''' <summary>
''' Failed e-mails of SAM02500 (SAM02500Service/SAM02500Service.svc) through SAM02500Cls.
''' </summary>
Public Class SAM02500Service
    Implements ISAM02500Service

    ''' <summary>
    ''' A new SAM02500Cls per request reads the record that poEntity keys; the service itself holds
    ''' no fields.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM02500DTO) As SAM02500DTO Implements ISAM02500Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM02500DTO = Nothing
        Try
            loRtn = New SAM02500Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM02500DTO, poCRUDMode As eCRUDMode) As SAM02500DTO Implements ISAM02500Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM02500DTO = Nothing
        Try
            ' poCRUDMode goes to SAM02500Cls.R_Save unchanged, so the mode handling lives there.
            loRtn = New SAM02500Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM02500DTO) Implements ISAM02500Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New SAM02500Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Takes the company and e-mail ids as two strings rather than a DTO and passes them in that
    ''' order to SAM02500Cls.Reprocess. Swapping them would send the wrong values.
    ''' </summary>
    Public Sub Reprocess(pcCompanyId As String, pcEmailId As String) Implements ISAM02500Service.Reprocess
        Dim loEx As New R_Exception
        Try
            Call New SAM02500Cls().Reprocess(pcCompanyId, pcEmailId)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' As a Sub, Reprocess returns nothing, so a missing error is the only sign that the call
        ' went through.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class

''' <summary>
''' The outbox list of SAM02500.
''' </summary>
Public Class SAM02500StreamingService
    Implements ISAM02500StreamingService

    Public Function GetOutboxList() As Message Implements ISAM02500StreamingService.GetOutboxList
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            ' The outbox list is read for the company in the "CCOMPANY_ID" context entry and split
            ' into Byte() chunks of CHUNK_SIZE for the stream.
            loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of SAM02500DTOnon)(New SAM02500Cls().GetOutboxList(CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetOutboxList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors from reading the context, from GetOutboxList or from chunking are all raised here
        ' rather than in the Catch.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
