' Streams BPM00300 lists to clients. Each method takes its filters from the streaming context and
' gets a List of BPM00300StreamDTO from a new BPM00300CLS. If that list is not Nothing, it is
' chunked by R_BackGlobalVar.CHUNK_SIZE into a WCF Message named after the operation. Exceptions
' are collected in an R_Exception and handed to ConvertAndThrowToServiceExceptionIfErrors before
' the Message, or Nothing, is returned.
Imports R_Common
Imports BPM00300Back
Imports System.ServiceModel.Channels
Imports R_BackEnd
Imports BPM00300Common

Public Class BPM00300StreamingService
    Implements IBPM00300StreamingService

    Public Function GetTransactionList() As Message Implements IBPM00300StreamingService.GetTransactionList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00300CLS()
        Dim llRtn As List(Of BPM00300StreamDTO)
        Dim loMsg As Message = Nothing

        Try
            ' The company id is passed on exactly as R_GetStreamingContext returns it, without the
            ' CType to String that GetCmbProperty applies.
            Dim CCOMPANY_ID = R_Utility.R_GetStreamingContext("CCOMPANY_ID")

            llRtn = loCls.GetTransactionList(CCOMPANY_ID)

            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00300StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetTransactionList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
    Public Function GetCmbProperty() As Message Implements IBPM00300StreamingService.GetCmbProperty
        Dim loEx As New R_Exception
        Dim loCls As New BPM00300CLS()
        Dim llRtn As List(Of BPM00300StreamDTO)
        Dim loMsg As Message = Nothing
        ' Filters travel in a BPM00300DTO holding only the company and user ids from the context.
        Dim loDTO As New BPM00300DTO

        Try

            loDTO.CCOMPANY_ID = CType(R_Utility.R_GetStreamingContext("CCOMPANY_ID"), String)
            loDTO.CUSER_ID = CType(R_Utility.R_GetStreamingContext("CUSER_ID"), String)

            llRtn = loCls.GetCmbProperty(loDTO)

            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00300StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbProperty")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function

End Class
