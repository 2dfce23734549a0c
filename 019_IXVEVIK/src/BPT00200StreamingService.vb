' Exposes five parameterless list operations over BPT00200 data: each pulls its filters from the
' streaming context, fills a new BPT00200DTO, queries a fresh BPT00200Cls and, if a list is
' returned, packs it into a WCF Message labelled with the operation name. Every method owns its
' collector, backend object and DTO, so calls are independent and can come in any order. An
' exception from any step is held until the Try block finishes, then rethrown to the caller
' instead of returning a partial Message.
Imports BPT00200Back
Imports BPT00200Common
Imports R_Common
Imports R_BackEnd
Imports System.ServiceModel.Channels

Public Class BPT00200StreamingService : Implements IBPT00200StreamingService

    Public Function getComboUnitList() As Message Implements IBPT00200StreamingService.getComboUnitList
        ' Errors are collected here and not thrown directly, so the check after the Try decides
        ' whether the client gets a service error or a result.
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim loRtn As List(Of ComboBoxDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00200DTO

        Try
            ' Property and tenant must already be in the streaming context, because this operation
            ' receives no arguments of its own.
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loParam.CTENANT_ID = CStr(R_Utility.R_GetStreamingContext("CTENANT_ID"))

            loRtn = loCls.getComboUnitList(loParam)

            ' A Nothing list from the backend leaves loResult as Nothing, which is what the caller
            ' receives.
            If loRtn IsNot Nothing Then
                ' The list is split using R_BackGlobalVar.CHUNK_SIZE by R_GetChunkData, and the
                ' pieces are written into the Message under the fixed name "getComboUnitList".
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getComboUnitList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Placed after the Catch on purpose: a failure is rethrown here, so Return is reached only
        ' when nothing was collected.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getTransactionList() As Message Implements IBPT00200StreamingService.getTransactionList
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim loRtn As List(Of BPT00200StreamDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00200DTO

        Try
            ' The transaction list needs property, user and language keys from the context.
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            loParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))

            loRtn = loCls.getTransactionList(loParam)

            If loRtn IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00200StreamDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getTransactionList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getComboPropertyList() As Message Implements IBPT00200StreamingService.getComboPropertyList
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim loRtn As List(Of ComboBoxDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00200DTO

        Try
            ' The property combo is scoped by company and user, not by property, so CPROPERTY_ID
            ' is not read here.
            loParam.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))

            loRtn = loCls.getComboPropertyList(loParam)

            If loRtn IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getComboPropertyList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getTenantList() As Message Implements IBPT00200StreamingService.getTenantList
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim loRtn As List(Of BPT00200StreamDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00200DTO

        Try
            ' The tenant list is filtered by property alone, and the remaining DTO fields keep
            ' their defaults.
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))

            loRtn = loCls.getTenantList(loParam)

            If loRtn IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00200StreamDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getTenantList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getWorkingList() As Message Implements IBPT00200StreamingService.getWorkingList
        Dim loEx As New R_Exception
        Dim loCls As New BPT00200Cls
        Dim loRtn As List(Of BPT00200CommonDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00200DTO

        Try
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            ' The working list is the only operation in this class that reads CREFERENCE_NO,
            ' together with property, user and language.
            loParam.CREFERENCE_NO = CStr(R_Utility.R_GetStreamingContext("CREFERENCE_NO"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            loParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))

            loRtn = loCls.getWorkingList(loParam)

            If loRtn IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00200CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getWorkingList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function
End Class
