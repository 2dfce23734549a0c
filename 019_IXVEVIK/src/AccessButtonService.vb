Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports AccessButtonBack

''' <summary>
''' The programs the logged-on user may open in the company, with their button access, streamed
''' for the client's menu. Company and user come from the request's internal context.
''' </summary>
Public Class AccessButtonService
    Implements IAccessButtonService

    Public Function getProgramList() As Message Implements IAccessButtonService.getProgramList
        Dim loEx As New R_Exception
        Dim loMsg As Message = Nothing
        Dim loRtn As List(Of ProgramDTO)

        Try
            loRtn = New AccessButtonCls().getProgramList(R_BackGlobalVar.COMPANY_ID, R_BackGlobalVar.USER_ID)
            loMsg = R_StreamUtility(Of Byte()).WriteToMessage(R_Utility.R_GetChunkData(Of ProgramDTO)(loRtn, R_BackGlobalVar.CHUNK_SIZE).AsEnumerable(), "getProgramList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loMsg
    End Function

    Public Sub Dummy(poPar As List(Of ProgramDTO)) Implements IAccessButtonService.Dummy
    End Sub
End Class
