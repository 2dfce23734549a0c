' Extends the R_IServicebase contract for BPT00300DTO with a default-terms lookup, approve,
' reject, redraft and submit operations, a reference-number lookup, and two Boolean checks. All
' are typed and declare R_ServiceExceptions faults.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd
Imports BPT00300Back

<ServiceContract()>
Public Interface IBPT00300Service
    Inherits R_IServicebase(Of BPT00300DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getDefaultTermCondition(ByVal poParam As String) As BPT00300DTO

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doApproveProcess(ByVal poParam As BPT00300DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doRejectProcess(ByVal poParam As BPT00300DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doRedraftProcess(ByVal poParam As BPT00300DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doSubmitProcess(ByVal poParam As BPT00300DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getReferenceNo(ByVal poParam As BPT00300DTO) As BPT00300DTO

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getEnableApproveReject(ByVal poParam As String) As Boolean

    ''' <summary>
    ''' This takes the whole DTO rather than a key string, so the full record is serialized and sent
    ''' for the check.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function checkEditFromTenantApps(ByVal poParam As BPT00300DTO) As Boolean

End Interface
