' Returns lists of GSM01100StreamDTO rows to the client as chunked WCF Message objects. Each
' operation takes no arguments and instead reads its filter values from the streaming context by
' key. It fills a GSM01100DTO with those values and asks a new GSM01100CLS for the list. The list
' is then split into chunks of R_BackGlobalVar.CHUNK_SIZE and written into a message labelled with
' the operation name. The caller must therefore place the expected context keys before calling.
' Errors are collected in an R_Exception and handed to ConvertAndThrowToServiceExceptionIfErrors
' after the Try block.
Imports R_Common
Imports R_BackEnd
Imports GSM01100Back
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_DataObject
Imports GSM01100Common

Public Class GSM01100StreamingService
    Implements IGSM01100StreamingService

#Region "Get CmbModule"

    Public Function GetCmbModule() As Message Implements IGSM01100StreamingService.GetCmbModule

        Dim lcEx As New R_Exception
        Dim loCls As New GSM01100CLS
        Dim llcResult As List(Of GSM01100StreamDTO)
        Dim loResult As Message = Nothing

        Dim loDTO As New GSM01100DTO

        Try
            ' Only the language id is read from the context, and every other DTO field keeps its
            ' default.
            loDTO.CLANG_ID = CType(R_Utility.R_GetStreamingContext("CLANG_ID"), String)

            llcResult = loCls.GetCmbModule(loDTO)

            ' When the class returns Nothing, no message is built and the method returns Nothing
            ' instead of an empty message.
            If llcResult IsNot Nothing Then
                ' The rows are chunked by CHUNK_SIZE before writing, and the literal operation
                ' name is passed to WriteToMessage as the message label.
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of GSM01100StreamDTO)(llcResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbModule")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function
#End Region

#Region "Get Transaction List"

    Public Function GetTransactionList() As Message Implements IGSM01100StreamingService.GetTransactionList

        Dim lcEx As New R_Exception
        Dim loCls As New GSM01100CLS
        Dim llcResult As List(Of GSM01100StreamDTO)
        Dim loResult As Message = Nothing

        Dim loDTO As New GSM01100DTO

        Try
            ' The transaction list is requested with the property id as the only value taken from
            ' the context.
            loDTO.CPROPERTY_ID = CType(R_Utility.R_GetStreamingContext("CPROPERTY_ID"), String)

            llcResult = loCls.GetTransactionList(loDTO)

            If llcResult IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of GSM01100StreamDTO)(llcResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetTransactionList")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function
#End Region

#Region "Get CmbProperty"

    Public Function GetCmbProperty() As Message Implements IGSM01100StreamingService.GetCmbProperty

        Dim lcEx As New R_Exception
        Dim loCls As New GSM01100CLS
        Dim llcResult As List(Of GSM01100StreamDTO)
        Dim loResult As Message = Nothing

        Dim loDTO As New GSM01100DTO

        Try
            ' Both the company and user ids are read here, so the caller must supply both context
            ' keys.
            loDTO.CCOMPANY_ID = CType(R_Utility.R_GetStreamingContext("CCOMPANY_ID"), String)
            loDTO.CUSER_ID = CType(R_Utility.R_GetStreamingContext("CUSER_ID"), String)

            llcResult = loCls.GetCmbProperty(loDTO)

            If llcResult IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of GSM01100StreamDTO)(llcResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbProperty")
            End If

        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function
#End Region

End Class
