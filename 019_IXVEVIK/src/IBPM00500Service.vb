Imports System.ServiceModel
Imports R_BackEnd
Imports BPM00500Back

''' <summary>
''' Record contract of BPM00500, written from the client's service reference: the record operations
''' of R_IServicebase under the action names R_IServicebaseOf_BPM00500DTO/Svc_R_*.
''' </summary>
<ServiceContract()>
Public Interface IBPM00500Service
    Inherits R_IServicebase(Of BPM00500DTO)
End Interface
