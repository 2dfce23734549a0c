' Exposes five streaming service operations that return combo box choices, a transaction list and
' a tenant list. Each operation follows the same path: it copies caller values from the streaming
' context into a BPT00400DTO, passes that DTO to BPT00400CLS, splits the returned list into chunks
' of R_BackGlobalVar.CHUNK_SIZE items and writes them into a message tagged with the operation
' name. Exceptions are gathered in an R_Exception and passed to
' ConvertAndThrowToServiceExceptionIfErrors after the Try block.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports BPT00400Back
Imports BPT00400Common
Imports R_Common
Imports R_BackEnd

Public Class BPT00400StreamingService : Implements IBPT00400StreamingService

    Public Function getComboOvertimeList() As System.ServiceModel.Channels.Message Implements IBPT00400StreamingService.getComboOvertimeList
        Dim lcEx As New R_Exception
        Dim loResult As List(Of ComboBoxDTO)
        Dim loRtn As Message = Nothing
        Dim loDb As New BPT00400Back.BPT00400CLS()
        Dim loComboBoxDTO As New BPT00400DTO

        Try
            ' Only the user ID is passed to the back end for the overtime choices.
            loComboBoxDTO.CUSER_ID = CType(R_Utility.R_GetStreamingContext("CUSER_ID"), String)

            loResult = loDb.getComboOvertimeList(loComboBoxDTO)

            ' A Nothing result skips building the message, so the caller receives Nothing rather
            ' than an empty stream.
            If loResult IsNot Nothing Then
                ' The list is cut into CHUNK_SIZE pieces and written as Byte() parts, with the
                ' operation name passed along with the chunks.
                loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ComboBoxDTO)(loResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable, "getComboOvertimeList")
            End If
        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        ' This is called outside the Try, so an exception caught above is handed on through it
        ' instead of being swallowed with a Nothing message.
        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

    Public Function getComboPropertyList() As Message Implements IBPT00400StreamingService.getComboPropertyList
        Dim lcEx As New R_Exception
        Dim loResult As List(Of ComboBoxDTO)
        Dim loRtn As Message = Nothing
        Dim loDb As New BPT00400Back.BPT00400CLS()
        Dim loComboBoxDTO As New BPT00400DTO

        Try
            ' Property choices are filtered by both company and user.
            loComboBoxDTO.CCOMPANY_ID = CType(R_Utility.R_GetStreamingContext("CCOMPANY_ID"), String)
            loComboBoxDTO.CUSER_ID = CType(R_Utility.R_GetStreamingContext("CUSER_ID"), String)

            loResult = loDb.getComboPropertyList(loComboBoxDTO)

            If loResult IsNot Nothing Then
                loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ComboBoxDTO)(loResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable, "getComboPropertyList")
            End If
        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

    Public Function getComboUnitList() As Message Implements IBPT00400StreamingService.getComboUnitList
        Dim lcEx As New R_Exception
        Dim loResult As List(Of ComboBoxDTO)
        Dim loRtn As Message = Nothing
        Dim loDb As New BPT00400Back.BPT00400CLS()
        Dim loComboBoxDTO As New BPT00400DTO

        Try
            ' Units are filtered by property and tenant, and no user ID is sent for this list.
            loComboBoxDTO.CPROPERTY_ID = CType(R_Utility.R_GetStreamingContext("CPROPERTY_ID"), String)
            loComboBoxDTO.CTENANT_ID = CType(R_Utility.R_GetStreamingContext("CTENANT_ID"), String)

            loResult = loDb.getComboUnitList(loComboBoxDTO)

            If loResult IsNot Nothing Then
                loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ComboBoxDTO)(loResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable, "getComboUnitList")
            End If
        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

    Public Function getTransactionList() As Message Implements IBPT00400StreamingService.getTransactionList
        Dim lcEx As New R_Exception
        ' Rows here are BPT00400StreamDTO rather than ComboBoxDTO, so the chunks carry a different
        ' row type from the combo operations.
        Dim loResult As List(Of BPT00400StreamDTO)
        Dim loRtn As Message = Nothing
        Dim loDb As New BPT00400Back.BPT00400CLS()
        Dim loCookie As New BPT00400DTO

        Try
            loCookie.CPROPERTY_ID = CType(R_Utility.R_GetStreamingContext("CPROPERTY_ID"), String)
            loCookie.CUSER_ID = CType(R_Utility.R_GetStreamingContext("CUSER_ID"), String)
            ' Transactions are the only list in this class that also sends the language ID.
            loCookie.CLANG_ID = CType(R_Utility.R_GetStreamingContext("CLANG_ID"), String)

            loResult = loDb.getTransactionList(loCookie)

            If loResult IsNot Nothing Then
                loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00400StreamDTO)(loResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable, "getTransactionList")
            End If
        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

    Public Function getTenantList() As Message Implements IBPT00400StreamingService.getTenantList
        Dim lcEx As New R_Exception
        Dim loResult As List(Of BPT00400StreamDTO)
        Dim loRtn As Message = Nothing
        Dim loDb As New BPT00400Back.BPT00400CLS()
        Dim loCookie As New BPT00400DTO

        Try
            ' Only the property ID is set, so the other DTO fields keep their defaults when the
            ' tenant list is queried.
            loCookie.CPROPERTY_ID = CType(R_Utility.R_GetStreamingContext("CPROPERTY_ID"), String)

            loResult = loDb.getTenantList(loCookie)

            If loResult IsNot Nothing Then
                loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00400StreamDTO)(loResult, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable, "getTenantList")
            End If
        Catch ex As Exception
            lcEx.Add(ex)
        End Try

        lcEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loRtn
    End Function

End Class
