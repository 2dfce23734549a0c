Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports MyProfileBack

''' <summary>
''' MyProfile's get and save of the user's own profile (get, save and delete under the actions of
''' the generic base contract as .NET names it, as the front's proxy sends them).
''' </summary>
<ServiceContract()>
Public Interface IMyProfileService
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(poEntity As MyProfileDTO) As MyProfileDTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(poEntity As MyProfileDTO, poCRUDMode As eCRUDMode) As MyProfileDTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(poEntity As MyProfileDTO)

End Interface
