Imports System.ServiceModel
Imports R_BackEnd
Imports BPM00200Back

''' <summary>
''' Record contract of BPM00200, written from the client's service reference: the record operations
''' of R_IServicebase under the action names R_IServicebaseOf_BPM00200DTO/Svc_R_*.
''' </summary>
<ServiceContract()>
Public Interface IBPM00200Service
    Inherits R_IServicebase(Of BPM00200DTO)
End Interface
