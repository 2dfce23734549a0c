Imports R_BackEnd
Imports GSI01100Back
Imports R_Common
Imports System.ServiceModel.Channels

''' <summary>
''' Streaming endpoints of the approval log (GSI01100): the module combo, the log by module and the log
''' of one reference (GSI0110002). Inputs come from the streaming context.
''' </summary>
Public Class GSI01100StreamingService
    Implements IGSI01100StreamingService

    Public Function getComboList() As Message Implements IGSI01100StreamingService.getComboList
        Dim loParam As GSI01100DTO = Param()
        Return Reply(Function(loCls) loCls.getComboList(loParam), "getComboList")
    End Function

    Public Function getLogByModule() As Message Implements IGSI01100StreamingService.getLogByModule
        Dim loParam As GSI01100DTO = Param()
        With loParam
            .cReferenceNo = Context("cReferenceNo")
            .cModule = Context("cModule")
            .cApprovalCode = Context("cApprovalCode")
            .cUserId = Context("cUserId")
            .cFromDate = Context("cFromDate")
            .cToDate = Context("cToDate")
        End With
        Return Reply(Function(loCls) loCls.getLogByModule(loParam), "getLogByModule")
    End Function

    Public Function getLogByReference() As Message Implements IGSI01100StreamingService.getLogByReference
        Dim loParam As GSI01100DTO = Param()
        loParam.cReferenceNo = Context("cReferenceNo")
        Return Reply(Function(loCls) loCls.getLogByReference(loParam), "getLogByReference")
    End Function

    Private Shared Function Context(ByVal pcKey As String) As String
        Return CStr(R_Utility.R_GetStreamingContext(pcKey))
    End Function

    Private Shared Function Param() As GSI01100DTO
        Return New GSI01100DTO With {.cCompanyId = Context("cCompanyId"), .cLangId = Context("cLangId")}
    End Function

    ''' <summary>
    ''' Runs the back call; its error goes to the client as the service fault.
    ''' </summary>
    Private Function Reply(Of T)(ByVal poCall As Func(Of GSI01100Cls, List(Of T)), ByVal pcName As String) As Message
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(poCall(New GSI01100Cls()), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), pcName)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

End Class
