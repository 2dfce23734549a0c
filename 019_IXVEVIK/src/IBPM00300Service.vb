Imports System.ServiceModel
Imports R_BackEnd
Imports BPM00300Back

''' <summary>
''' Record contract of BPM00300, written from the client's service reference: the record operations
''' of R_IServicebase under the action names R_IServicebaseOf_BPM00300DTO/Svc_R_*.
''' </summary>
<ServiceContract()>
Public Interface IBPM00300Service
    Inherits R_IServicebase(Of BPM00300DTO)
End Interface
