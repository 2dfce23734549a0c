' Streams SAM02700 records to clients as a chunked Message, collecting any failure into an
' R_Exception that is converted and thrown after the Try.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM02700Common
Imports SAM02700Back


Public Class SAM02700StreamingService
    Implements ISAM02700StreamingService

    Public Function GetData() As Message Implements ISAM02700StreamingService.GetData
        Dim loException As New R_Exception
        Dim loCls As New SAM02700Cls
        Dim loReturn As Message = Nothing
        Dim loResult As New List(Of Byte())()

        Try
            ' The result of loCls.GetData() is split into byte chunks of CHUNK_SIZE as
            ' SAM02700DTOnon, cast to List(Of Byte()), and written into a Message whose action is
            ' GetData.
            loReturn = R_StreamUtility(Of Byte()).WriteToMessage(CType(R_Utility.R_GetChunkData(Of SAM02700DTOnon)(loCls.GetData(), R_BackGlobalVar.CHUNK_SIZE), List(Of Byte())) _
            .AsEnumerable(), "GetData")
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ConvertAndThrowToServiceExceptionIfErrors()
        Return loReturn
    End Function

End Class
