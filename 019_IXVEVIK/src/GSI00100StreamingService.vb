Imports R_BackEnd
Imports GSI00100Back
Imports GSI00100Common
Imports R_Common
Imports System.ServiceModel.Channels

''' <summary>
''' Streaming endpoints of the audit history (GSI00100). The combos go out as typed items, which the
''' screen reads with R_StreamUtility(Of CmbDTO); the log goes out as chunks. Filters come from the
''' streaming context.
''' </summary>
Public Class GSI00100StreamingService
    Implements IGSI00100StreamingService

    Public Function GetCmbGroup() As Message Implements IGSI00100StreamingService.GetCmbGroup
        Return Combo(Function(loCls) loCls.GetCmbGroup(), "GetCmbGroup")
    End Function

    Public Function GetCmbByField() As Message Implements IGSI00100StreamingService.GetCmbByField
        Dim lcCompanyId As String = CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))
        Return Combo(Function(loCls) loCls.GetCmbByField(lcCompanyId), "GetCmbByField")
    End Function

    Public Function GetCmbUser() As Message Implements IGSI00100StreamingService.GetCmbUser
        Return Combo(Function(loCls) loCls.GetCmbUser(), "GetCmbUser")
    End Function

    Public Function GetCmbProgram() As Message Implements IGSI00100StreamingService.GetCmbProgram
        Return Combo(Function(loCls) loCls.GetCmbProgram(), "GetCmbProgram")
    End Function

    Public Function GetAuditHistory() As Message Implements IGSI00100StreamingService.GetAuditHistory
        Dim loParam As New ParameterDTO
        With loParam
            .CCOMPANY_ID = Context("CCOMPANY_ID")
            .CGROUP_LIST = Context("CGROUP_LIST")
            .CFIELD_LIST = Context("CFIELD_LIST")
            .CDATE_FROM = Context("CDATE_FROM")
            .CDATE_TO = Context("CDATE_TO")
            .CUSER_LIST = Context("CUSER_LIST")
            .CACTION_LIST = Context("CACTION_LIST")
            .CPROGRAM_LIST = Context("CPROGRAM_LIST")
        End With
        Return Chunks(Function(loCls) loCls.GetAuditHistory(loParam), "GetAuditHistory")
    End Function

    Public Function GetAuditHistoryByPK() As Message Implements IGSI00100StreamingService.GetAuditHistoryByPK
        Dim loParam As New ParameterDTO
        With loParam
            .CCOMPANY_ID = Context("CCOMPANY_ID")
            .CTABLE_ID = Context("CTABLE_ID")
            .CFILTER_MODE = Context("CFILTER_MODE")
            .CPK_FILTER = Context("CPK_FILTER")
        End With
        Return Chunks(Function(loCls) loCls.GetAuditHistoryByPK(loParam), "GetAuditHistoryByPK")
    End Function

    Public Sub Dummy(ByVal poPar As List(Of CmbDTO), ByVal poPar2 As List(Of ParameterDTO)) Implements IGSI00100StreamingService.Dummy
    End Sub

    Private Shared Function Context(ByVal pcKey As String) As String
        Return CStr(R_Utility.R_GetStreamingContext(pcKey))
    End Function

    Private Function Combo(ByVal poCall As Func(Of GSI00100Cls, List(Of CmbDTO)), ByVal pcName As String) As Message
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            loMsg = R_StreamUtility(Of CmbDTO).WriteToMessage(poCall(New GSI00100Cls()), pcName)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    ''' <summary>
    ''' Runs the back call; its error goes to the client as the service fault.
    ''' </summary>
    Private Function Chunks(ByVal poCall As Func(Of GSI00100Cls, List(Of GSI00100DTOnon)), ByVal pcName As String) As Message
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(poCall(New GSI00100Cls()), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), pcName)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

End Class
