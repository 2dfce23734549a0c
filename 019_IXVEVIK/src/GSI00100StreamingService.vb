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

    ''' <summary>
    ''' Takes no filter, and the groups come from a new GSI00100Cls.
    ''' </summary>
    Public Function GetCmbGroup() As Message Implements IGSI00100StreamingService.GetCmbGroup
        Return Combo(Function(loCls) loCls.GetCmbGroup(), "GetCmbGroup")
    End Function

    Public Function GetCmbByField() As Message Implements IGSI00100StreamingService.GetCmbByField
        ' The company id is read before the lambda is built, so the lambda captures a fixed value
        ' for this call.
        Dim lcCompanyId As String = R_Ctx("CCOMPANY_ID")
        Return Combo(Function(loCls) loCls.GetCmbByField(lcCompanyId), "GetCmbByField")
    End Function

    Public Function GetCmbUser() As Message Implements IGSI00100StreamingService.GetCmbUser
        Return Combo(Function(loCls) loCls.GetCmbUser(), "GetCmbUser")
    End Function

    Public Function GetCmbProgram() As Message Implements IGSI00100StreamingService.GetCmbProgram
        Return Combo(Function(loCls) loCls.GetCmbProgram(), "GetCmbProgram")
    End Function

    ''' <summary>
    ''' The eight filters are collected into one ParameterDTO before the back call. The GSI00100Cls
    ''' is created inside the lambda, so no state is shared between requests.
    ''' </summary>
    Public Function GetAuditHistory() As Message Implements IGSI00100StreamingService.GetAuditHistory
        Dim loParam As New ParameterDTO
        With loParam
            .CCOMPANY_ID = R_Ctx("CCOMPANY_ID")
            .CGROUP_LIST = R_Ctx("CGROUP_LIST")
            .CFIELD_LIST = R_Ctx("CFIELD_LIST")
            .CDATE_FROM = R_Ctx("CDATE_FROM")
            .CDATE_TO = R_Ctx("CDATE_TO")
            .CUSER_LIST = R_Ctx("CUSER_LIST")
            .CACTION_LIST = R_Ctx("CACTION_LIST")
            .CPROGRAM_LIST = R_Ctx("CPROGRAM_LIST")
        End With
        Return R_Stream(Function() New GSI00100Cls().GetAuditHistory(loParam), "GetAuditHistory")
    End Function

    ''' <summary>
    ''' Uses CTABLE_ID, CFILTER_MODE and CPK_FILTER in place of the group, field, date, user, action
    ''' and program lists of GetAuditHistory.
    ''' </summary>
    Public Function GetAuditHistoryByPK() As Message Implements IGSI00100StreamingService.GetAuditHistoryByPK
        Dim loParam As New ParameterDTO
        With loParam
            .CCOMPANY_ID = R_Ctx("CCOMPANY_ID")
            .CTABLE_ID = R_Ctx("CTABLE_ID")
            .CFILTER_MODE = R_Ctx("CFILTER_MODE")
            .CPK_FILTER = R_Ctx("CPK_FILTER")
        End With
        Return R_Stream(Function() New GSI00100Cls().GetAuditHistoryByPK(loParam), "GetAuditHistoryByPK")
    End Function

    ''' <summary>
    ''' Empty, so a call has no effect.
    ''' </summary>
    Public Sub Dummy(ByVal poPar As List(Of CmbDTO), ByVal poPar2 As List(Of ParameterDTO)) Implements IGSI00100StreamingService.Dummy
    End Sub

    ''' <summary>
    ''' Each call builds a new GSI00100Cls and hands poCall's list, with pcName, straight to
    ''' WriteToMessage, with no R_GetChunkData step. poCall runs only when R_Call invokes the lambda
    ''' given to it.
    ''' </summary>
    Private Function Combo(ByVal poCall As Func(Of GSI00100Cls, List(Of CmbDTO)), ByVal pcName As String) As Message
        Return R_Call(Function() R_StreamUtility(Of CmbDTO).WriteToMessage(poCall(New GSI00100Cls()), pcName))
    End Function

End Class
