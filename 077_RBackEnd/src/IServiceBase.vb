Imports System.ServiceModel
Imports R_Common.R_Exception
''' <summary>
''' Connection settings as two public fields, a connection string and a provider name, with no
''' checks of its own.
''' </summary>
Public Structure R_ConnectionAttribute
    Public ConnectionString As String
    Public Provider As String
End Structure

''' <summary>
''' Each operation declares R_ServiceExceptions as its fault, so service errors reach clients as
''' that typed fault.
''' </summary>
<ServiceContract()>
Public Interface R_IServicebase(Of E As R_DTOBase)

    <FaultContract(GetType(R_Common.R_ServiceExceptions))>
    <OperationContract()>
    Function Svc_R_GetRecord(ByVal poEntity As E) As E

    <FaultContract(GetType(R_Common.R_ServiceExceptions))>
    <OperationContract()>
    Function Svc_R_Save(ByVal poEntity As E, ByVal poCRUDMode As R_Common.eCRUDMode) As E

    <FaultContract(GetType(R_Common.R_ServiceExceptions))>
    <OperationContract()>
    Sub Svc_R_Delete(ByVal poEntity As E)

End Interface
