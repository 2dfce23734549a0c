Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar
Public Class SAM01500StreamingService
    Implements ISAM01500StreamingService
    ''' <summary>
    ''' Streams the locking list for one company as CHUNK_SIZE byte chunks in a message tagged
    ''' "getLockingList".
    ''' </summary>
    Public Function getLockingList() As Channels.Message Implements ISAM01500StreamingService.getLockingList
        Dim loException As New R_Exception
        Dim loCls As New SAM01500Back.SAM01500Cls
        Dim loRtn As List(Of SAM01500Common.SAM01500DTOnon)
        Dim loRtnTemp As New List(Of Byte())
        Dim msg As Channels.Message = Nothing

        Try
            Dim lcCompId As String
            ' The company id comes from the streaming-context entry "cCompId", not from a
            ' parameter, so the caller must set it beforehand. It is the only filter passed to
            ' getLockingList.
            lcCompId = CStr(R_Utility.R_GetStreamingContext("cCompId"))
            loRtn = loCls.getLockingList(lcCompId)
            msg = R_Common.R_StreamUtility(Of Byte()).WriteToMessage(
                (From row1 In R_Utility.R_GetChunkData(loRtn, R_BackGlobalVar.CHUNK_SIZE)
                    Select row1), "getLockingList")
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Runs after the Try; msg remains Nothing if the fetch or the chunking failed.
        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return msg
    End Function

End Class
