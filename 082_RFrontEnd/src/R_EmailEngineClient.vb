''' <summary>
''' Queues an e-mail through the e-mail service (IR_EmailEngineService): each attached or
''' embedded file is sent in parts under its own key, then the message refers to the keys.
''' </summary>
Public Class R_EmailEngineClient
    ''' <summary>
    ''' The service's file name; R_ServiceClientWrapper._CreateChannel opens the channel for it.
    ''' </summary>
    Friend Const C_ServiceName As String = "R_EmailEngineService.svc"
    Private Const C_ChunkSize As Integer = 1000000

    ''' <summary>
    ''' One channel serves the whole call. Every attachment, then every embedded file, is uploaded
    ''' through it before Svc_R_EmailEngineProcessData receives the command that holds their key
    ''' lists, and that call's string is returned. An exception at any step is recorded in loEx, the
    ''' channel is closed in Finally, and only after that is the error raised.
    ''' </summary>
    Public Function R_SaveEmail(poPar As R_EmailEngineFrontPar) As String
        Dim loEx As New R_Exception
        Dim lcRtn As String = Nothing
        Dim loSvc As IR_EmailEngineService = Nothing
        Dim loCommand As R_EmailEngineCommandPar

        Try
            loSvc = R_ServiceClientWrapper._CreateChannel(Of IR_EmailEngineService)(C_ServiceName)
            loCommand.COMPANY_ID = poPar.COMPANY_ID
            loCommand.USER_ID = poPar.USER_ID
            loCommand.PROGRAM_ID = poPar.PROGRAM_ID
            loCommand.Message = poPar.Message
            loCommand.Attachments = _SendFiles(loSvc, poPar, poPar.Attachments)
            loCommand.Embeddeds = _SendFiles(loSvc, poPar, poPar.Embeddeds)
            lcRtn = loSvc.Svc_R_EmailEngineProcessData(loCommand)
        Catch ex As Exception
            R_ServiceClientWrapper._AddFault(loEx, ex)
        Finally
            R_ServiceClientWrapper._Close(loSvc)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return lcRtn
    End Function

    ''' <summary>
    ''' Reads each whole file into memory, gives it a new key under the caller's company and user,
    ''' and sends its parts with their sequence numbers. The result holds one entry per file in
    ''' input order, and is empty when the list is Nothing.
    ''' </summary>
    Private Function _SendFiles(poSvc As IR_EmailEngineService, poPar As R_EmailEngineFrontPar, poFiles As List(Of R_EmailEngineFrontFile)) As List(Of R_EmailEngineBackFile)
        Dim loRtn As New List(Of R_EmailEngineBackFile)
        If poFiles Is Nothing Then Return loRtn

        For Each loFile As R_EmailEngineFrontFile In poFiles
            Dim loBack As R_EmailEngineBackFile
            Dim loData As R_EmailEngineDataPar
            Dim loBytes As Byte() = R_Utility.GetByteFromFile(loFile.FilePath)

            loBack.FileId = loFile.FileId
            loBack.FileName = loFile.FileName
            loBack.FileExtension = loFile.FileExtension
            loBack.Key.COMPANY_ID = poPar.COMPANY_ID
            loBack.Key.USER_ID = poPar.USER_ID
            ' A fresh GUID per file keeps two files under separate keys, even when they come from
            ' the same path.
            loBack.Key.KEY_GUID = Guid.NewGuid().ToString()
            loData.Key = loBack.Key
            For Each loPart As KeyValuePair(Of Integer, Byte()) In R_ProcessAndUploadClient._Split(loBytes, C_ChunkSize)
                loData.SEQ_NO = loPart.Key
                loData.DATA = loPart.Value
                poSvc.Svc_R_EmailEngineLoadData(loData)
            Next
            loRtn.Add(loBack)
        Next
        Return loRtn
    End Function
End Class
