Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02200Back
Imports SAM02200Common

''' <summary>
''' The streamed lists of SAM02200: the templates of the company in the context "CCOMPID", the
''' programs, and the document of the template keyed by "CCOMPANY_ID", "CPROGRAM_ID" and
''' "CTEMPLATE_ID" (a list of one), in chunks.
''' </summary>
Public Class SAM02200StreamingService
    Implements ISAM02200StreamingService

    Public Function getTemplateList() As Message Implements ISAM02200StreamingService.getTemplateList
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            ' The company for the template list comes from the context key "CCOMPID", while
            ' getRecordDocument below reads "CCOMPANY_ID", so a client calling both must set both
            ' entries.
            Dim loList As List(Of SAM02200DTOnon) = New SAM02200Cls().getTemplateList(CStr(R_Utility.R_GetStreamingContext("CCOMPID")))
            ' The list is cut into Byte() chunks of CHUNK_SIZE before WriteToMessage, so the
            ' reader must rebuild SAM02200DTOnon items from the chunks.
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(loList, R_BackGlobalVar.CHUNK_SIZE), "getTemplateList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    Public Function getProgramList() As Message Implements ISAM02200StreamingService.getProgramList
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            ' The program list reads no context entry and is chunked the same way as the template
            ' list.
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(New SAM02200Cls().getProgramList(), R_BackGlobalVar.CHUNK_SIZE), "getProgramList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    Public Function getRecordDocument() As Message Implements ISAM02200StreamingService.getRecordDocument
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            ' The three context entries are gathered into a SAM02200DTO that serves only as the
            ' lookup key for getRecordDocument.
            Dim loKey As New SAM02200DTO With {.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID")),
                                               .CPROGRAM_ID = CStr(R_Utility.R_GetStreamingContext("CPROGRAM_ID")),
                                               .CTEMPLATE_ID = CStr(R_Utility.R_GetStreamingContext("CTEMPLATE_ID"))}
            ' The single result is wrapped in a list of one so it can pass through the same
            ' chunking as the lists. A Nothing result would still yield a list holding one Nothing
            ' entry.
            Dim loList As New List(Of SAM02200DTOnon) From {New SAM02200Cls().getRecordDocument(loKey)}
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(loList, R_BackGlobalVar.CHUNK_SIZE), "getRecordDocument")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function
End Class
