' Streams approval lists and approval-related combo data to clients. Each method reads its filters
' from the streaming context and calls the matching method on a new BPM00500CLS. If the returned
' List of BPM00500StreamDTO is not Nothing, it is chunked by R_BackGlobalVar.CHUNK_SIZE into a WCF
' Message labelled with the operation name. Errors are gathered in an R_Exception and raised
' through ConvertAndThrowToServiceExceptionIfErrors after the Try block, so the Message is
' returned only after that call. Some methods filter by company alone, others by company plus
' approval code.
Imports R_Common
Imports BPM00500Back
Imports System.ServiceModel.Channels
Imports R_BackEnd
Imports BPM00500Common

Public Class BPM00500StreamingService
    Implements IBPM00500StreamingService

    Public Function GetActivityApprovalList() As Message Implements IBPM00500StreamingService.GetActivityApprovalList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00500CLS()
        Dim llRtn As List(Of BPM00500StreamDTO)
        Dim loMsg As Message = Nothing

        Try
            ' CCOMPANY_ID is declared without a type and passed on exactly as
            ' R_GetStreamingContext returns it, with no conversion here.
            Dim CCOMPANY_ID = R_Utility.R_GetStreamingContext("CCOMPANY_ID")

            llRtn = loCls.GetActivityApprovalList(CCOMPANY_ID)

            ' A Nothing result leaves loMsg as Nothing, so the operation returns Nothing instead
            ' of a Message.
            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00500StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetActivityApprovalList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
    Public Function GetActivityApprovalUserList() As Message Implements IBPM00500StreamingService.GetActivityApprovalUserList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00500CLS()
        Dim llRtn As List(Of BPM00500StreamDTO)
        Dim loMsg As Message = Nothing

        Try
            Dim CCOMPANY_ID = R_Utility.R_GetStreamingContext("CCOMPANY_ID")
            ' Lists scoped to one approval need CAPPROVAL_CODE from the context as well as the
            ' company id, and both are forwarded in that order.
            Dim CAPPROVAL_CODE = R_Utility.R_GetStreamingContext("CAPPROVAL_CODE")

            llRtn = loCls.GetActivityApprovalUserList(CCOMPANY_ID, CAPPROVAL_CODE)

            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00500StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetActivityApprovalUserList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
    Public Function GetCmbApprovalList() As Message Implements IBPM00500StreamingService.GetCmbApprovalList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00500CLS()
        Dim llRtn As List(Of BPM00500StreamDTO)
        Dim loMsg As Message = Nothing

        Try
            ' Combo data here is filtered by company only.
            Dim CCOMPANY_ID = R_Utility.R_GetStreamingContext("CCOMPANY_ID")

            llRtn = loCls.GetCmbApprovalList(CCOMPANY_ID)

            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00500StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbApprovalList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
    Public Function GetMultipleAssignmentList() As Message Implements IBPM00500StreamingService.GetMultipleAssignmentList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00500CLS()
        Dim llRtn As List(Of BPM00500StreamDTO)
        Dim loMsg As Message = Nothing

        Try
            Dim CCOMPANY_ID = R_Utility.R_GetStreamingContext("CCOMPANY_ID")
            ' This reads the same two context keys as GetActivityApprovalUserList and forwards
            ' them to GetMultipleAssignmentList in company-then-approval order.
            Dim CAPPROVAL_CODE = R_Utility.R_GetStreamingContext("CAPPROVAL_CODE")

            llRtn = loCls.GetMultipleAssignmentList(CCOMPANY_ID, CAPPROVAL_CODE)

            If llRtn IsNot Nothing Then
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00500StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetMultipleAssignmentList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
    Public Function GetCmbUserList() As Message Implements IBPM00500StreamingService.GetCmbUserList
        Dim loEx As New R_Exception
        Dim loCls As New BPM00500CLS()
        Dim llRtn As List(Of BPM00500StreamDTO)
        Dim loMsg As Message = Nothing

        Try
            Dim CCOMPANY_ID = R_Utility.R_GetStreamingContext("CCOMPANY_ID")

            llRtn = loCls.GetCmbUserList(CCOMPANY_ID)

            If llRtn IsNot Nothing Then
                ' The label GetCmbUserList names this payload; each operation in this class passes
                ' its own name.
                loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of BPM00500StreamDTO)(llRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetCmbUserList")
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()

        Return loMsg
    End Function
End Class
