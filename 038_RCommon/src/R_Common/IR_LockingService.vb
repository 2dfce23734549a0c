' Declares a WCF record-locking contract: locking takes R_LockPar, while unlocking and asking who
' holds a lock take R_UnlockPar; all three return R_StructureLockResult.
Imports System.ServiceModel

Namespace R_Common
    <R_BindingMode(eBindingMode.Regular)>
    <ServiceContract()>
    Public Interface IR_LockingService
        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Function Svc_R_Lock(poLockPar As R_LockPar) As R_StructureLockResult

        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Function Svc_R_Unlock(poUnlockPar As R_UnlockPar) As R_StructureLockResult

        ''' <summary>
        ''' Reuses the unlock parameter to identify the record being queried.
        ''' </summary>
        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_GetLockBy(poUnlockPar As R_UnlockPar) As R_StructureLockResult


    End Interface
End Namespace
