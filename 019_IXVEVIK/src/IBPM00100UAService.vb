' Extends the R_IServicebase contract for BPM00101DTO with one operation that takes the DTO and
' returns nothing.
Imports System.ServiceModel
Imports R_Common
Imports R_BackEnd
Imports BPM00100Back

<ServiceContract()>
Public Interface IBPM00100UAService
    Inherits R_IServicebase(Of BPM00101DTO)

    <OperationContract()>
    <FaultContract(GetType(R_ServiceExceptions))>
    Sub activityApprovalLog(poParam As BPM00101DTO)

End Interface
