Imports System.ServiceModel.Channels
Imports R_Common
Imports R_BackEnd
Imports SAM01200Common
Imports SAM01200Back

Public Class SAM01200StreamingService
    Implements ISAM01200StreamingService

    Public Function GetAssignmentUserList() As Message Implements ISAM01200StreamingService.GetAssignmentUserList
        Dim loEx As New R_Exception
        Dim loReturn As Message = Nothing

        Try
            ' The user list for the company in the "CCOMPANY_ID" context entry is cut into chunks
            ' of CHUNK_SIZE. CType requires the chunk result to be a List(Of Byte()); a mismatch
            ' throws, and the Catch records it like any other error.
            loReturn = R_StreamUtility(Of Byte()).WriteToMessage(CType(R_Utility.R_GetChunkData(Of SAM01200UserDTOnon)(
                New SAM01200Cls().GetAssignmentUserList(CStr(R_Utility.R_GetStreamingContext("CCOMPANY_ID"))), R_BackGlobalVar.CHUNK_SIZE), List(Of Byte())).AsEnumerable(), "GetAssignmentUserList")
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loReturn
    End Function
End Class
