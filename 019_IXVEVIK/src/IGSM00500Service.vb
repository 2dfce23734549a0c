Imports System.ServiceModel
Imports R_BackEnd
Imports GSM00500Back

''' <summary>
''' Department contract of GSM00500, written from the client's service reference: the record
''' operations of R_IServicebase under R_IServicebaseOf_GSM00500DTO/Svc_R_*, and the department
''' operations under IGSM00500Service/&lt;name&gt;.
''' </summary>
<ServiceContract()>
Public Interface IGSM00500Service
    Inherits R_IServicebase(Of GSM00500DTO)

    <OperationContract(), FaultContract(GetType(R_Common.R_ServiceExceptions))>
    Function CheckLevelChild(ByVal poParam As GSM00500DTO) As Integer

    <OperationContract(), FaultContract(GetType(R_Common.R_ServiceExceptions))>
    Function ActivateProcess(ByVal poParam As GSM00500DTO) As GSM00500DTO

    <OperationContract(), FaultContract(GetType(R_Common.R_ServiceExceptions))>
    Sub InitializeDepartment(ByVal pcCompId As String, ByVal pcUserId As String)

    <OperationContract(), FaultContract(GetType(R_Common.R_ServiceExceptions))>
    Function CheckLoad(ByVal pcCompId As String) As Boolean

    <OperationContract(), FaultContract(GetType(R_Common.R_ServiceExceptions))>
    Function RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(ByVal poParam As GSM00500DTO) As GSM00500DTO
End Interface

''' <summary>
''' Record contract of GSM00510 (users of a department), R_IServicebaseOf_GSM00510DTO/Svc_R_*.
''' </summary>
<ServiceContract()>
Public Interface IGSM00510Service
    Inherits R_IServicebase(Of GSM00510DTO)
End Interface
