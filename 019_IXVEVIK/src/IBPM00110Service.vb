' Extends the R_IServicebase contract for BPM00110DTO, imported from BPM00500Back, with one
' operation that returns a DTO for a given DTO.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd
Imports BPM00500Back

<ServiceContract()>
Public Interface IBPM00110Service
    Inherits R_IServicebase(Of BPM00110DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function getUserDetailById(ByVal poParam As BPM00110DTO) As BPM00110DTO

End Interface
