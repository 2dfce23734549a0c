Imports System.ServiceModel
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility

Public Class SAM01700StreamingService
    Implements ISAM01700StreamingService

    ''' <summary>
    ''' Has an empty body, so calling it does nothing.
    ''' </summary>
    Public Sub Dummy(poPar As List(Of SAM01700Back.SAM01700DTO)) Implements ISAM01700StreamingService.Dummy

    End Sub

    ''' <summary>
    ''' Unlike the other streaming methods, this writes the SAM01700DTO rows straight into the
    ''' message instead of first cutting them into byte chunks.
    ''' </summary>
    Public Function GetHistory() As Channels.Message Implements ISAM01700StreamingService.GetHistory
        Dim loException As R_Exception = New R_Exception()
        Dim loCls As New SAM01700Back.SAM01700Cls()
        Dim lcCompId As String
        Dim loResult As Channels.Message = Nothing

        Try
            ' Reads the company id from the context key "CompId", a different key from the
            ' "cCompId" used by SAM01500StreamingService.
            lcCompId = CStr(R_Utility.R_GetStreamingContext("CompId"))
            loResult = R_Common.R_StreamUtility(Of SAM01700Back.SAM01700DTO).WriteToMessage(loCls.GetHistory(lcCompId).AsEnumerable(), "GetHistory")

        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return loResult
    End Function

End Class
