''' <summary>Outcome of a lock or unlock: refused locks carry the service's message.</summary>
Public Class R_LockingResult
    Public Property IsSuccess As Boolean
    Public Property Exception As New R_Exception
End Class

''' <summary>Locks and unlocks a record through the locking service (IR_LockingService).</summary>
Public Class R_LockingClient
    Friend Const C_ServiceName As String = "R_LockingService.svc"

    Public Shared Function R_Lock(poLockPar As R_LockPar) As R_LockingResult
        Return _Call(Function(poSvc) poSvc.Svc_R_Lock(poLockPar))
    End Function

    Public Shared Function R_Unlock(poUnlockPar As R_UnlockPar) As R_LockingResult
        Return _Call(Function(poSvc) poSvc.Svc_R_Unlock(poUnlockPar))
    End Function

    ''' <summary>
    ''' Opens a channel, runs poCall on it and copies its IsSuccess into the result. When creating
    ''' the channel or the call throws, IsSuccess stays False and the exception is added to
    ''' Exception as a fault instead of being thrown. _Close gets loSvc in every case, including
    ''' when it is still Nothing because creating the channel failed.
    ''' </summary>
    Private Shared Function _Call(poCall As Func(Of IR_LockingService, R_StructureLockResult)) As R_LockingResult
        Dim loResult As New R_LockingResult
        Dim loSvc As IR_LockingService = Nothing
        Try
            loSvc = R_ServiceClientWrapper._CreateChannel(Of IR_LockingService)(C_ServiceName)
            Dim loRtn As R_StructureLockResult = poCall(loSvc)
            loResult.IsSuccess = loRtn.IsSuccess
            If Not loRtn.IsSuccess Then
                ' A refusal adds one R_LOCK error. Its text is the service's Message, or, when
                ' that is empty, the LockedBy text, a space and the holder from LockBy.
                loResult.Exception.Add("R_LOCK", If(String.IsNullOrEmpty(loRtn.Message), R_FrontEndRes._GetMessage("LockedBy") & " " & loRtn.LockBy, loRtn.Message))
            End If
        Catch ex As Exception
            R_ServiceClientWrapper._AddFault(loResult.Exception, ex)
        Finally
            R_ServiceClientWrapper._Close(loSvc)
        End Try
        Return loResult
    End Function
End Class
