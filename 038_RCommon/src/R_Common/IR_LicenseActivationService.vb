' Declares a WCF contract with two license operations that share one input DTO and one result type
' holding product, serial and error fields; failures arrive as R_ServiceExceptions faults.
Imports System.ServiceModel

Namespace R_Common
    <ServiceContract()>
    <R_BindingMode(eBindingMode.Regular)>
    Public Interface IR_LicenseActivationService

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_CheckLicense(poParameter As R_LicenseActivationDTO) As R_LicenseActivationResult

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_CheckActivation(poParameter As R_LicenseActivationDTO) As R_LicenseActivationResult
    End Interface
End Namespace
