' Extends the R_IServicebase contract for BPT00200DTO with the same operation set as the BPT00100
' contract, in a different order. The set covers a default-terms lookup, approve, reject, redraft
' and submit, a reference-number lookup, and two Boolean checks.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd
Imports BPT00200Back

<ServiceContract()>
Public Interface IBPT00200Service
    Inherits R_IServicebase(Of BPT00200DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getDefaultTermCondition(ByVal poParam As String) As BPT00200DTO

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doApproveProcess(ByVal poParam As BPT00200DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doRejectProcess(ByVal poParam As BPT00200DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doRedraftProcess(ByVal poParam As BPT00200DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub doSubmitProcess(ByVal poParam As BPT00200DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getReferenceNo(ByVal poParam As BPT00200DTO) As BPT00200DTO

    ''' <summary>
    ''' This takes only a string and returns a Boolean, so the server computes the answer from that
    ''' one value alone.
    ''' </summary>
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getEnableApproveReject(ByVal poParam As String) As Boolean

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function checkEditFromTenantApps(ByVal poParam As BPT00200DTO) As Boolean

End Interface
