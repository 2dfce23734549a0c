Imports R_Common
Imports R_BackEnd

''' <summary>
''' Record locking for the screens; each call goes to the shared R_LockingBack methods.
''' </summary>
Public Class R_LockingService
    Implements IR_LockingService

    ''' <summary>
    ''' R_LockingBack is called through its shared methods, so no instance is created per request. A
    ''' lock result is returned only when no error was collected, since the conversion below throws
    ''' otherwise.
    ''' </summary>
    Public Function Svc_R_Lock(poLockPar As R_LockPar) As R_StructureLockResult Implements IR_LockingService.Svc_R_Lock
        Dim loEx As New R_Exception
        Dim loRtn As R_StructureLockResult = Nothing

        Try
            loRtn = R_LockingBack.R_Lock(poLockPar)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Svc_R_GetLockBy takes this same R_UnlockPar type, and all three operations answer with
    ''' R_StructureLockResult.
    ''' </summary>
    Public Function Svc_R_Unlock(poUnlockPar As R_UnlockPar) As R_StructureLockResult Implements IR_LockingService.Svc_R_Unlock
        Dim loEx As New R_Exception
        Dim loRtn As R_StructureLockResult = Nothing

        Try
            loRtn = R_LockingBack.R_Unlock(poUnlockPar)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function

    ''' <summary>
    ''' Passes poUnlockPar unchanged to R_LockingBack.R_GetLockBy. An error there reaches the client
    ''' as a fault, never as a partly filled result.
    ''' </summary>
    Public Function Svc_R_GetLockBy(poUnlockPar As R_UnlockPar) As R_StructureLockResult Implements IR_LockingService.Svc_R_GetLockBy
        Dim loEx As New R_Exception
        Dim loRtn As R_StructureLockResult = Nothing

        Try
            loRtn = R_LockingBack.R_GetLockBy(poUnlockPar)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ConvertAndThrowToServiceExceptionIfErrors()
        Return loRtn
    End Function
End Class
