Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02100Back
Imports SAM02100Common

''' <summary>
''' E-mail templates of SAM02100 (SAM02100Service/SAM02100Service.svc) through SAM02100Cls.
''' </summary>
Public Class SAM02100Service
    Implements ISAM02100Service

    ''' <summary>
    ''' Fetches one record by handing poEntity to a new SAM02100Cls. The service keeps no fields, so
    ''' each call stands alone.
    ''' </summary>
    Public Function Svc_R_GetRecord(poEntity As SAM02100DTO) As SAM02100DTO Implements ISAM02100Service.Svc_R_GetRecord
        Dim loEx As New R_Exception
        Dim loRtn As SAM02100DTO = Nothing
        Try
            loRtn = New SAM02100Cls().R_GetRecord(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function Svc_R_Save(poEntity As SAM02100DTO, poCRUDMode As eCRUDMode) As SAM02100DTO Implements ISAM02100Service.Svc_R_Save
        Dim loEx As New R_Exception
        Dim loRtn As SAM02100DTO = Nothing
        Try
            ' The CRUD mode reaches SAM02100Cls.R_Save unchanged.
            loRtn = New SAM02100Cls().R_Save(poEntity, poCRUDMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Sub Svc_R_Delete(poEntity As SAM02100DTO) Implements ISAM02100Service.Svc_R_Delete
        Dim loEx As New R_Exception
        Try
            Call New SAM02100Cls().R_Delete(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Takes an R_EmailEngineCommandPar alongside the DTO and passes both, in that order, to
    ''' SAM02100Cls.saveData. Nothing is returned, so only a raised error signals failure.
    ''' </summary>
    Public Sub saveData(poData As R_EmailEngineCommandPar, poParam As SAM02100DTO) Implements ISAM02100Service.saveData
        Dim loEx As New R_Exception
        Try
            Call New SAM02100Cls().saveData(poData, poParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class

''' <summary>
''' The template list and one template for the editor (ViewTemplate).
''' </summary>
Public Class SAM02100StreamingService
    Implements ISAM02100StreamingService

    Public Function getTemplateList() As Message Implements ISAM02100StreamingService.getTemplateList
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            ' The company key is read from the context entry spelled "cCompId", not the
            ' "CCOMPANY_ID" used by other lists in this document, so the client must set this
            ' exact entry. The rows are packed into Byte() chunks of CHUNK_SIZE before being
            ' written.
            loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of SAM02100DTOnon)(New SAM02100Cls().getTemplateList(CStr(R_Utility.R_GetStreamingContext("cCompId"))), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getTemplateList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    Public Function getViewTemplate() As Message Implements ISAM02100StreamingService.getViewTemplate
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            ' Needs two context entries, "cCompId" and "cTemplateId". The ViewDTO result goes
            ' through the same chunking as the list, so the client must rebuild ViewDTO items from
            ' the chunks.
            loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ViewDTO)(New SAM02100Cls().getViewTemplate(CStr(R_Utility.R_GetStreamingContext("cCompId")), CStr(R_Utility.R_GetStreamingContext("cTemplateId"))), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getViewTemplate")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' A failure in either context read or in getViewTemplate lands in the same Catch, so the
        ' caller sees one error path for all three.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
