' Extends the R_IServicebase contract for BPT00100DTO with lookups for default terms and a
' reference number, four operations that change state (approve, reject, redraft, submit), and two
' Boolean checks. All are typed request-reply operations that declare R_ServiceExceptions faults.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd
Imports BPT00100Back

<ServiceContract()>
Public Interface IBPT00100Service
    Inherits R_IServicebase(Of BPT00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getDefaultTermCondition(ByVal poParam As String) As BPT00100DTO

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getReferenceNo(ByVal poParam As BPT00100DTO) As BPT00100DTO

    ''' <summary>
    ''' These four take the whole DTO and return nothing, so a call reports nothing back beyond
    ''' completing or raising a fault.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doApproveProcess(ByVal poParam As BPT00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doRejectProcess(ByVal poParam As BPT00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doRedraftProcess(ByVal poParam As BPT00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doSubmitProcess(ByVal poParam As BPT00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getEnableApproveReject(ByVal poParam As String) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function checkEditFromTenantApps(ByVal poParam As BPT00100DTO) As Boolean

End Interface
