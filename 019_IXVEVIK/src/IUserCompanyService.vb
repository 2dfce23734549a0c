Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports SAM01200Back

''' <summary>
''' A user's assignment to a company, written from the proxy of 025.
''' </summary>
<ServiceContract()>
Public Interface IUserCompanyService
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(poEntity As UserCompanyDTO) As UserCompanyDTO

    ''' <summary>
    ''' poCRUDMode travels with the entity, so one operation serves each save mode, and the saved
    ''' entity comes back as the reply.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(poEntity As UserCompanyDTO, poCRUDMode As eCRUDMode) As UserCompanyDTO

    ''' <summary>
    ''' Though a Sub, it declares a ReplyAction and is not one-way, so the client still waits for an
    ''' empty reply and can receive an R_ServiceExceptions fault.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserCompanyDTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(poEntity As UserCompanyDTO)

End Interface

''' <summary>
''' A user's menu in a company, written from the proxy of 025.
''' </summary>
<ServiceContract()>
Public Interface IUserMenuService
    ''' <summary>
    ''' This follows the same scheme as IUserCompanyService but with UserMenuDTO in the path
    ''' segment, so the two contracts never share an action string even though their operation names
    ''' match.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(poEntity As UserMenuDTO) As UserMenuDTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(poEntity As UserMenuDTO, poCRUDMode As eCRUDMode) As UserMenuDTO

    ''' <summary>
    ''' As with the user-company delete, this is a request-reply call whose reply carries no body.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_UserMenuDTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(poEntity As UserMenuDTO)

End Interface
