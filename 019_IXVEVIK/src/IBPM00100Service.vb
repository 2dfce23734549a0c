' Extends the R_IServicebase contract for BPM00100DTO with one operation that takes the DTO plus
' an action string and returns Object.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd
Imports BPM00100Back

<ServiceContract()>
Public Interface IBPM00100Service
    Inherits R_IServicebase(Of BPM00100DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Function ActiveInactive(ByVal poParam As BPM00100DTO, ByVal pcAction As String) As Object

End Interface
