' WCF contract of typed request-reply operations over BPF00900DTO: one validation that returns an
' Integer, one validation that returns nothing, and one lookup that returns a filled DTO.
Imports System.ServiceModel
Imports R_Common
Imports BPF00900Back

<ServiceContract()>
Public Interface IBPF00900Service
    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function captainValidate(ByVal poParam As BPF00900DTO) As Integer

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub userValidate(ByVal poParam As BPF00900DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function RSP_GF_GET_ACTIVE_DATE(ByVal poParam As BPF00900DTO) As BPF00900DTO

End Interface
