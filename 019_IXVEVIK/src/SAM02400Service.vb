Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02400Back
Imports SAM02400Common

''' <summary>
''' SMTP types of SAM02400 (SAM02400Service/SAM02400Service.svc) through SAM02400Cls.
''' </summary>
Public Class SAM02400Service
    Implements ISAM02400Service

    ''' <summary>
    ''' Each call uses its own SAM02400Cls and hands poEntity to R_GetRecord unchanged, so nothing
    ''' is shared between requests.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM02400DTO) As SAM02400DTO Implements ISAM02400Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM02400DTO = Nothing
        Try
            loRtn = New SAM02400Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM02400DTO, poCRUDMode As eCRUDMode) As SAM02400DTO Implements ISAM02400Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM02400DTO = Nothing
        Try
            ' The CRUD mode is forwarded as is; add and edit rules live in SAM02400Cls.R_Save.
            loRtn = New SAM02400Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM02400DTO) Implements ISAM02400Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New SAM02400Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Delete gives no result, so the caller learns of a failure only from an error raised by
        ' this call.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Relays the String that SAM02400Cls.CheckSMTPId gives for one SMTP id. What that text means
    ''' is fixed by that method, not here.
    ''' </summary>
    Public Function CheckSMTPId(pcSMTPId As String) As String Implements ISAM02400Service.CheckSMTPId
        Dim loEx As New R_Exception
        ' loRtn starts as Nothing, so Nothing is what it holds if CheckSMTPId fails before the
        ' assignment.
        Dim loRtn As String = Nothing
        Try
            loRtn = New SAM02400Cls().CheckSMTPId(pcSMTPId)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class

''' <summary>
''' The SMTP type list of SAM02400.
''' </summary>
Public Class SAM02400StreamingService
    Implements ISAM02400StreamingService

    Public Function GetTypeList() As Message Implements ISAM02400StreamingService.GetTypeList
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            ' The type list for the company in the "CCOMPANY_ID" context entry is chunked into
            ' Byte() pieces of CHUNK_SIZE, so the client must rebuild SAM02400DTOnon items from
            ' them.
            loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of SAM02400DTOnon)(New SAM02400Cls().GetTypeList(CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetTypeList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
