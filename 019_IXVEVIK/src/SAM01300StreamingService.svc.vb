Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports R_Exception = R_Common.R_Exception
Imports R_Utility = R_Common.R_Utility
Imports R_BackGlobalVar = R_BackEnd.R_BackGlobalVar
Public Class SAM01300StreamingService
    Implements ISAM01300StreamingService
    ''' <summary>
    ''' Fetches the locking list with no filter and splits it into byte arrays of CHUNK_SIZE with
    ''' R_GetChunkData. The chunks are written into one message tagged "getLockingList".
    ''' </summary>
    Public Function getLockingList() As Channels.Message Implements ISAM01300StreamingService.getLockingList
        Dim loException As New R_Exception
        Dim loCls As New SAM01300Back.SAM01300Cls
        Dim loRtn As List(Of SAM01300Common.SAM01300DTOnon)
        Dim loRtnTemp As New List(Of Byte())
        Dim msg As Channels.Message = Nothing

        Try
            loRtn = loCls.getLockingList()
            ' The query passes each chunk through unchanged.
            msg = R_Common.R_StreamUtility(Of Byte()).WriteToMessage(
                (From row1 In R_Utility.R_GetChunkData(loRtn, R_BackGlobalVar.CHUNK_SIZE)
                 Select row1), "getLockingList")
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' If the Try failed, msg is still Nothing when this check runs.
        loException.ConvertAndThrowToServiceExceptionIfErrors()

        Return msg
    End Function

End Class
