' Streams the SMTP list from GSM00100Cls as chunks of CHUNK_SIZE items in a message named after
' the operation. Any exception is collected and passed to
' ConvertAndThrowToServiceExceptionIfErrors after the Try block.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports GSM00100Back
Imports GSM00100Common

Imports R_Common
Imports R_BackEnd

Public Class GSM00100StreamingService : Implements IGSM00100StreamingService

    Public Function getSMTPList() As System.ServiceModel.Channels.Message Implements IGSM00100StreamingService.getSMTPList
        Dim lcEx As New R_Exception
        Dim loRtn As Message
        Dim loDb As New GSM00100Cls()

        Try

            ' The back-end list goes straight into chunking, with no Nothing check before the
            ' write.
            loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of GSM00100DTOnon)(loDb.getSMTPList, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable, "getSMTPList")

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

End Class
