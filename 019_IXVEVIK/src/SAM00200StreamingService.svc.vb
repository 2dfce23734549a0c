Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM00200Back

''' <summary>
''' The streamed list of SAM00200 (all lines of business), in chunks of SAM00200GridDTO.
''' </summary>
Public Class SAM00200StreamingService
    Implements ISAM00200StreamingService

    Public Function getLOBList() As Message Implements ISAM00200StreamingService.getLOBList
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(New SAM00200Cls().getLOBList(), R_BackGlobalVar.CHUNK_SIZE), "getLOBList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function
End Class
