' Streams BPT00300 lookup lists (property and unit combo items, transactions, tenants and working
' items) to the client as WCF Message objects. None of the methods takes arguments. Each one reads
' its filter values from the streaming context by key, copies them into a fresh BPT00300DTO, and
' asks a new BPT00300CLS for a list. A non-Nothing list is chunked with R_BackGlobalVar.CHUNK_SIZE
' and written into a Message labelled with the operation name. A Nothing list leaves the Message
' as Nothing. Errors go through the same collect-then-convert R_Exception step used by the
' non-streaming services.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd


Public Class BPT00300StreamingService
    Implements IBPT00300StreamingService

    Public Function getComboPropertyList() As System.ServiceModel.Channels.Message Implements IBPT00300StreamingService.getComboPropertyList
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Dim loRtn As List(Of BPT00300COMMON.ComboBoxDTO)
        Dim loReturn As System.ServiceModel.Channels.Message = Nothing
        ' Only the fields assigned below are filled in. Every other DTO field keeps its default
        ' value when it reaches the back end.
        Dim loParam As New BPT00300BACK.BPT00300DTO

        Try

            ' These keys must match the names the client placed in the streaming context.
            ' CCOMPANY_ID and CUSER_ID are the only filters this list receives.
            loParam.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            loRtn = loBPT00300.getComboPropertyList(loParam)

            ' A Nothing list is never written, so the method then returns a Nothing Message. An
            ' empty list still goes through the chunking step.
            If loRtn IsNot Nothing Then
                ' R_GetChunkData splits the list using CHUNK_SIZE. The chunks are written as
                ' Byte() data, and the last argument labels the Message with the operation name.
                loReturn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00300COMMON.ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE), "getComboPropertyList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' This call sits outside the Try so the exception recorded in the catch gets reported.
        ' Without it, a failed query would return a Nothing Message, just like a Nothing list.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loReturn
    End Function

    Public Function getComboUnitList() As System.ServiceModel.Channels.Message Implements IBPT00300StreamingService.getComboUnitList
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Dim loRtn As List(Of BPT00300COMMON.ComboBoxDTO)
        Dim loReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPT00300BACK.BPT00300DTO

        Try

            ' The unit list is filtered by property and tenant, whereas the property list uses
            ' company and user.
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loParam.CTENANT_ID = CStr(R_Utility.R_GetStreamingContext("CTENANT_ID"))
            loRtn = loBPT00300.getComboUnitList(loParam)

            If loRtn IsNot Nothing Then
                loReturn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00300COMMON.ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE), "getComboUnitList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loReturn
    End Function

    Public Function getTransactionList() As System.ServiceModel.Channels.Message Implements IBPT00300StreamingService.getTransactionList
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Dim loRtn As List(Of BPT00300COMMON.BPT00300StreamDTO)
        Dim loReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPT00300BACK.BPT00300DTO

        Try

            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            ' CLANG_ID is sent along with property and user, so the back end receives the caller's
            ' language for this list.
            loParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))
            loRtn = loBPT00300.getTransactionList(loParam)

            If loRtn IsNot Nothing Then
                loReturn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00300COMMON.BPT00300StreamDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE), "getTransactionList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loReturn
    End Function

    Public Function getTenantList() As System.ServiceModel.Channels.Message Implements IBPT00300StreamingService.getTenantList
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        Dim loRtn As List(Of BPT00300COMMON.BPT00300StreamDTO)
        Dim loReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPT00300BACK.BPT00300DTO

        Try

            ' The tenant list is filtered by CPROPERTY_ID alone.
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loRtn = loBPT00300.getTenantList(loParam)

            If loRtn IsNot Nothing Then
                loReturn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00300COMMON.BPT00300StreamDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE), "getTenantList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loReturn
    End Function

    Public Function getWorkingList() As System.ServiceModel.Channels.Message Implements IBPT00300StreamingService.getWorkingList
        Dim loEx As New R_Common.R_Exception
        Dim loBPT00300 As New BPT00300BACK.BPT00300CLS
        ' This is the only list typed BPT00300CommonDTO. R_GetChunkData below must be given the
        ' same type argument, or the call will not match the list.
        Dim loRtn As List(Of BPT00300COMMON.BPT00300CommonDTO)
        Dim loReturn As System.ServiceModel.Channels.Message = Nothing
        Dim loParam As New BPT00300BACK.BPT00300DTO

        Try

            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            ' CREFERENCE_NO is the one key this list reads beyond those used by
            ' getTransactionList.
            loParam.CREFERENCE_NO = CStr(R_Utility.R_GetStreamingContext("CREFERENCE_NO"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            loParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))
            loRtn = loBPT00300.getWorkingList(loParam)

            If loRtn IsNot Nothing Then
                ' As in the other methods, the label matches the operation name.
                loReturn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00300COMMON.BPT00300CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE), "getWorkingList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loReturn
    End Function
End Class
