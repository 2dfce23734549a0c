Imports System.ServiceModel.Channels
Imports R_Common
Imports SAM01000Back

Public Class SAM01000StreamingService
    Implements ISAM01000StreamingService

    Public Function GetPlatformList() As Message Implements ISAM01000StreamingService.GetPlatformList
        Dim loEx As New R_Exception
        Dim loReturn As Message = Nothing

        Try
            ' Unlike the chunked lists elsewhere, the platform list is written as PlatformDTOnon
            ' items, not Byte() chunks, so the reader must expect that type. The company comes
            ' from the "CCOMPANY_ID" streaming-context entry.
            loReturn = R_StreamUtility(Of PlatformDTOnon).WriteToMessage(New SAM01000PlatformCls().GetPlatformList(CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))), "GetPlatformList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loReturn
    End Function
End Class
