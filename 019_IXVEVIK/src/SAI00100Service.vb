Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAI00100Back
Imports SAI00100Common

''' <summary>
''' Count and delete of SAI00100's ClearHistoryForm (SAI00100Service/SAI00100Service.svc).
''' </summary>
Public Class SAI00100Service
    Implements ISAI00100Service

    ''' <summary>
    ''' loRtn starts at 0, since Nothing converts to Integer zero, but a client sees it only on
    ''' success because any error is rethrown first. The four filters go to GetCountHistory in the
    ''' same order DeleteHistory uses.
    ''' </summary>
    Public Function GetCountHistory(pcCompanyId As String, pcTimeRange As String, pcUserId As String, pcProgram As String) As Integer Implements ISAI00100Service.GetCountHistory
        Dim loEx As New R_Exception
        Dim loRtn As Integer = Nothing
        Try
            loRtn = New SAI00100Cls().GetCountHistory(pcCompanyId, pcTimeRange, pcUserId, pcProgram)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Takes the same four filters as GetCountHistory, so a count and a delete made with identical
    ''' arguments cover the same history.
    ''' </summary>
    Public Sub DeleteHistory(pcCompanyId As String, pcTimeRange As String, pcUserId As String, pcProgram As String) Implements ISAI00100Service.DeleteHistory
        Dim loEx As New R_Exception
        Try
            Call New SAI00100Cls().DeleteHistory(pcCompanyId, pcTimeRange, pcUserId, pcProgram)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
    End Sub
End Class

''' <summary>
''' The history search and filter combos of SAI00100.
''' </summary>
Public Class SAI00100StreamingService
    Implements ISAI00100StreamingService

    ''' <summary>
    ''' The filter is built from four streaming-context values, CCOMPANY_ID, CPROGRAM_ID, CUSER_ID
    ''' and CACTION, each converted with CStr. The history rows are split into Byte() chunks of
    ''' CHUNK_SIZE and written as the GetHistory message.
    ''' </summary>
    Public Function GetHistory() As Message Implements ISAI00100StreamingService.GetHistory
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            loRtn = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of SAI00100DTO)(New SAI00100Cls().GetHistory(New SAI00100DTO With {.CCOMPANY_ID = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID")), .CPROGRAM_ID = CStr(R_Utility.R_GetStreamingContext("CPROGRAM_ID")), .CUSER_ID = CStr(R_Utility.R_GetStreamingContext("CUSER_ID")), .CACTION = CStr(R_Utility.R_GetStreamingContext("CACTION"))}), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "GetHistory")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Unlike GetHistory, the combo rows are written directly as CmbDTO items, without chunking
    ''' into Byte().
    ''' </summary>
    Public Function GetCmbProgram() As Message Implements ISAI00100StreamingService.GetCmbProgram
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            loRtn = R_StreamUtility(Of CmbDTO).WriteToMessage(New SAI00100Cls().GetCmbProgram().AsEnumerable(), "GetCmbProgram")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' This is the same unchunked CmbDTO stream as the program combo, taken from GetCmbUser.
    ''' </summary>
    Public Function GetCmbUser() As Message Implements ISAI00100StreamingService.GetCmbUser
        Dim loEx As New R_Exception
        Dim loRtn As Message = Nothing
        Try
            loRtn = R_StreamUtility(Of CmbDTO).WriteToMessage(New SAI00100Cls().GetCmbUser().AsEnumerable(), "GetCmbUser")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' With an empty body a call does nothing; its only visible effect is that List(Of CmbDTO)
    ''' appears as a parameter type in the streaming contract.
    ''' </summary>
    Public Sub Dummy(poPar1 As List(Of CmbDTO)) Implements ISAI00100StreamingService.Dummy
    End Sub
End Class
