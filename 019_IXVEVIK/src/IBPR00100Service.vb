' Extends the R_IServicebase contract for BPR00100DTO with two lookups, one taking a DTO and one
' taking a single string, both returning a BPR00100DTO.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd
Imports BPR00100Back

<ServiceContract()>
Public Interface IBPR00100Service
    Inherits R_IServicebase(Of BPR00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getEmailIdAndFormat(ByVal poParam As BPR00100DTO) As BPR00100DTO

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getEmailFormat(ByVal poParam As String) As BPR00100DTO

End Interface
