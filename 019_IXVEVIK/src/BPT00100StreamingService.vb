' Supplies five list operations that take no arguments; each reads its filter values from the
' streaming context by key, copies them into a fresh BPT00100DTO, queries a new BPT00100Cls and,
' when a list comes back, packs it into a WCF Message. No state is shared between calls, since
' every method builds its own exception collector, backend object and parameter DTO, so the
' operations may be called in any order. A failure in the context reads, the query or the packing
' is caught and held, then rethrown once the Try block ends.
Imports BPT00100Back
Imports BPT00100Common
Imports R_Common
Imports R_BackEnd
Imports System.ServiceModel.Channels

Public Class BPT00100StreamingService
    Implements IBPT00100StreamingService

    Public Function getComboPropertyList() As Message Implements IBPT00100StreamingService.getComboPropertyList
        ' loEx keeps any exception from the Try block from escaping at once, so the single
        ' ConvertAndThrowToServiceExceptionIfErrors call below is the one place that decides what
        ' reaches the service caller.
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100Cls
        Dim loRtn As List(Of ComboBoxDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00100DTO

        Try
            ' The operation has no parameters, so company and user come only from the streaming
            ' context; the client must set both keys before calling, and CStr hands the stored
            ' values to the DTO as strings.
            loParam.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))

            ' One backend call per request; the BPT00100Cls instance is discarded when the method
            ' returns.
            loRtn = loCls.getComboPropertyList(loParam)

            ' When the backend returns Nothing no Message is built and the method returns Nothing,
            ' while an empty list still goes through the packing step.
            If loRtn IsNot Nothing Then
                ' The list and R_BackGlobalVar.CHUNK_SIZE are passed to R_GetChunkData, and its
                ' result is written into the Message under the literal operation name, so renaming
                ' the method leaves this label unchanged.
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getComboPropertyList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' This runs after the Catch so that a collected error is rethrown before loResult is
        ' returned; moving the Return above it would send back Nothing with no error.
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getComboUnitList() As Message Implements IBPT00100StreamingService.getComboUnitList
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100Cls
        Dim loRtn As List(Of ComboBoxDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00100DTO

        Try
            ' The unit combo is filtered by property and tenant rather than by company and user,
            ' so this method needs CPROPERTY_ID and CTENANT_ID in the context.
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loParam.CTENANT_ID = CStr(R_Utility.R_GetStreamingContext("CTENANT_ID"))

            loRtn = loCls.getComboUnitList(loParam)

            If loRtn IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ComboBoxDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getComboUnitList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getTenantList() As Message Implements IBPT00100StreamingService.getTenantList
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100Cls
        Dim loRtn As List(Of BPT00100StreamDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00100DTO

        Try
            ' The tenant list reads only the property key, and every other DTO field stays at its
            ' default.
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))

            loRtn = loCls.getTenantList(loParam)

            If loRtn IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00100StreamDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getTenantList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getTransactionList() As Message Implements IBPT00100StreamingService.getTransactionList
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100Cls
        Dim loRtn As List(Of BPT00100StreamDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00100DTO

        Try
            ' The transaction list reads property, user and language.
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            loParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))

            loRtn = loCls.getTransactionList(loParam)

            If loRtn IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00100StreamDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getTransactionList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function

    Public Function getWorkingList() As Message Implements IBPT00100StreamingService.getWorkingList
        Dim loEx As New R_Exception
        Dim loCls As New BPT00100Cls
        Dim loRtn As List(Of BPT00100CommonDTO)
        Dim loResult As Message = Nothing
        Dim loParam As New BPT00100DTO

        Try
            loParam.CPROPERTY_ID = CStr(R_Utility.R_GetStreamingContext("CPROPERTY_ID"))
            ' Of the five operations, only the working list also reads CREFERENCE_NO, which
            ' narrows the list to a single reference along with property, user and language.
            loParam.CREFERENCE_NO = CStr(R_Utility.R_GetStreamingContext("CREFERENCE_NO"))
            loParam.CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID"))
            loParam.CLANG_ID = CStr(R_Utility.R_GetStreamingContext("CLANG_ID"))

            loRtn = loCls.getWorkingList(loParam)

            If loRtn IsNot Nothing Then
                loResult = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPT00100CommonDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getWorkingList")
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loResult
    End Function
End Class
