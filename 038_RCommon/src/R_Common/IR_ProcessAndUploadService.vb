' Declares a WCF contract for uploading and processing data: uploads arrive as keyed,
' sequence-numbered byte parts, a command names the upload type and business class, and the
' monitoring and error calls take the same company, user and GUID key.
Imports System.ServiceModel

Namespace R_Common
    <R_BindingMode(eBindingMode.Regular)>
    <ServiceContract()>
    Public Interface IR_ProcessAndUploadService

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Sub Svc_R_DeleteUpload(poData As R_UploadData)

        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Sub Svc_R_UploadData(poData As R_UploadData)

        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Sub Svc_R_ProcessData(podata As R_UploadCommand)

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_MonitoringProcess(poMonitorParam As R_UploadAndProcessKey) As R_MonitoringReturn

        ''' <summary>
        ''' Errors come back as a list of sequence numbers paired with messages.
        ''' </summary>
        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_GetErrorProcess(poErrorStatusParam As R_UploadAndProcessKey) As List(Of R_ErrorStatusReturn)

    End Interface

End Namespace
