Imports R_BackEnd
Imports GSI00200Back
Imports R_Common
Imports System.ServiceModel.Channels

''' <summary>
''' Streaming endpoints of the changes log (GSI00200): the module combo, the changes of a program in a
''' date range, and the changes of one record by its key and reference values (cKeyValue1-10,
''' cReferenceValue1-10). Inputs come from the streaming context.
''' </summary>
Public Class GSI00200StreamingService
    Implements IGSI00200StreamingService

    Public Function getListCombo() As Message Implements IGSI00200StreamingService.getListCombo
        Dim loParam As GSI00200DTO = Param()
        Return Reply(Function(loCls) loCls.getListCombo(loParam), "getListCombo")
    End Function

    Public Function getGridList() As Message Implements IGSI00200StreamingService.getGridList
        Dim loParam As GSI00200DTO = Param()
        With loParam
            .cProgramId = Context("cProgramId")
            .cTableId = Context("cTableId")
            .cFromDate = Context("cFromDate")
            .cToDate = Context("cToDate")
        End With
        Return Reply(Function(loCls) loCls.getGridList(loParam), "getGridList")
    End Function

    Public Function getGridByReference() As Message Implements IGSI00200StreamingService.getGridByReference
        Dim loParam As GSI00200DTO = Param()
        loParam.cGroupId = Context("cGroupId")
        For liIndex As Integer = 1 To 10
            loParam.cKeyValues.Add(Context("cKeyValue" & liIndex))
            loParam.cReferenceValues.Add(Context("cReferenceValue" & liIndex))
        Next
        Return Reply(Function(loCls) loCls.getGridByReference(loParam), "getGridByReference")
    End Function

    Private Shared Function Context(ByVal pcKey As String) As String
        Return CStr(R_Utility.R_GetStreamingContext(pcKey))
    End Function

    Private Shared Function Param() As GSI00200DTO
        Return New GSI00200DTO With {.cCompanyId = Context("cCompanyId"), .cLangId = Context("cLangId")}
    End Function

    ''' <summary>
    ''' Runs the back call; its error goes to the client as the service fault.
    ''' </summary>
    Private Function Reply(Of T)(ByVal poCall As Func(Of GSI00200Cls, List(Of T)), ByVal pcName As String) As Message
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Try
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(poCall(New GSI00200Cls()), R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), pcName)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

End Class
