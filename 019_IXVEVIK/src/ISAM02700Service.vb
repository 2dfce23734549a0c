Imports System.ServiceModel
Imports R_Common
Imports SAM02700Back

''' <summary>
''' SAM02700's get, save and delete, written from the client's proxy: the actions are those of the
''' generic base contract as .NET names it (R_IServicebaseOf_SAM02700DTO); Mono would name an
''' inherited R_IServicebase(Of T) operation R_IServicebase`1, which the client does not send.
''' </summary>
<ServiceContract()>
Public Interface ISAM02700Service
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(ByVal poEntity As SAM02700DTO) As SAM02700DTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(ByVal poEntity As SAM02700DTO, ByVal poCRUDMode As eCRUDMode) As SAM02700DTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02700DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(ByVal poEntity As SAM02700DTO)
End Interface
