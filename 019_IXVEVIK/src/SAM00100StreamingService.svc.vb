Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM00100Back
Imports SAM00100Common

''' <summary>
''' The streamed lists of SAM00100 (currencies) and SAM00120 (rate types of the company in the
''' streaming context "cCompanyId"), in chunks of SAM00100StreamingDTO.
''' </summary>
Public Class SAM00100StreamingService
    Implements ISAM00100StreamingService

    ''' <summary>
    ''' The currency list is split into Byte() chunks of CHUNK_SIZE, with the element type inferred
    ''' from getCurrList's result, and written as the getCurrList message.
    ''' </summary>
    Public Function getCurrList() As Message Implements ISAM00100StreamingService.getCurrList
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(New SAM00100Cls().getCurrList(), R_BackGlobalVar.CHUNK_SIZE), "getCurrList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    ''' <summary>
    ''' The company comes from the streaming context key cCompanyId, not from a parameter, and the
    ''' list is read through SAM00110Cls rather than SAM00100Cls.
    ''' </summary>
    Public Function getListRateType() As Message Implements ISAM00100StreamingService.getListRateType
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            Dim loList As List(Of SAM00100StreamingDTO) = New SAM00110Cls().getListRateType(CStr(R_Utility.R_GetStreamingContext("cCompanyId")))
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(loList, R_BackGlobalVar.CHUNK_SIZE), "getListRateType")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    ''' <summary>
    ''' With an empty body a call does nothing; its only visible effect is that the two grid DTO
    ''' list types appear as parameter types in the streaming contract.
    ''' </summary>
    Public Sub Dummy(poPar As List(Of SAM00100GridDTO), poPar2 As List(Of SAM00110GridDTO)) Implements ISAM00100StreamingService.Dummy
    End Sub
End Class
