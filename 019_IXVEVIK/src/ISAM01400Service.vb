Imports System.ServiceModel
Imports R_Common
Imports SAM01400Back

''' <summary>
''' The contracts of SAM01400 (system parameters) and its security-policy screens GST0200, GST0210,
''' GST0220 and GST0230, written from the proxies of 080: get, save and delete carry the actions of
''' the generic base contract as .NET names it (R_IServicebaseOf_<DTO>).
''' </summary>
<ServiceContract()>
Public Interface ISAM01400Service
    ''' <summary>
    ''' WCF dispatches on this literal action, which names the generic base contract closed over
    ''' SAM01400DTO. It must match the client's string exactly, character for character.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(ByVal poEntity As SAM01400DTO) As SAM01400DTO

    ''' <summary>
    ''' The entity and an eCRUDMode go in, and the saved SAM01400DTO comes back as a newly
    ''' deserialized object. The data contract serializer writes the enum as its member name, so
    ''' both sides must know the same members.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(ByVal poEntity As SAM01400DTO, ByVal poCRUDMode As eCRUDMode) As SAM01400DTO

    ''' <summary>
    ''' This is request-reply despite being a Sub. The client waits for completion and can receive
    ''' the R_ServiceExceptions fault.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01400DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(ByVal poEntity As SAM01400DTO)

    ''' <summary>
    ''' CheckCompany takes no parameters, so no company identifier travels in this request. Its
    ''' Integer answer comes wholly from the implementation.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/ISAM01400Service/CheckCompany", ReplyAction:="http://tempuri.org/ISAM01400Service/CheckCompanyResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/ISAM01400Service/CheckCompanyR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function CheckCompany() As Integer
End Interface

''' <summary>
''' The three security-policy record contracts below declare get, save and delete themselves instead
''' of inheriting R_IServicebase. Each spells the actions for its own DTO.
''' </summary>
<ServiceContract()>
Public Interface IGST0200Service
    ''' <summary>
    ''' The DTO name inside each action string must agree with the parameter type. Copying this
    ''' block for another screen means changing every occurrence of the DTO name in all six strings
    ''' of each operation.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(ByVal poEntity As GST0200DTO) As GST0200DTO

    ''' <summary>
    ''' Save has the same shape as in SAM01400: the entity and the eCRUDMode go in, and the
    ''' serialized result comes out.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(ByVal poEntity As GST0200DTO, ByVal poCRUDMode As eCRUDMode) As GST0200DTO

    ''' <summary>
    ''' Delete returns nothing but still waits for a reply, so a fault surfaces to the caller.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0200DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(ByVal poEntity As GST0200DTO)
End Interface

''' <summary>
''' IGST0210Service adds two list operations to its record operations. Those two put this
''' interface's own name in the action instead of the generic base name.
''' </summary>
<ServiceContract()>
Public Interface IGST0210Service
    ''' <summary>
    ''' These are the same record actions as in IGST0200Service, closed over GST0210DTO.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(ByVal poEntity As GST0210DTO) As GST0210DTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(ByVal poEntity As GST0210DTO, ByVal poCRUDMode As eCRUDMode) As GST0210DTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0210DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(ByVal poEntity As GST0210DTO)

    ''' <summary>
    ''' The company exception list comes back as a whole List in one reply, not streamed as a
    ''' Message. All rows are buffered in a single message, whose size the binding's quotas limit.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IGST0210Service/svcGetCompanyExceptionList", ReplyAction:="http://tempuri.org/IGST0210Service/svcGetCompanyExceptionListResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST0210Service/svcGetCompanyExceptionListR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function svcGetCompanyExceptionList() As List(Of GST0210DTO)

    ''' <summary>
    ''' This returns GST0210CompanyDTO rows, a different type from the exception list. Neither list
    ''' operation takes parameters, so no filter travels in the request.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IGST0210Service/svcGetCompanyList", ReplyAction:="http://tempuri.org/IGST0210Service/svcGetCompanyListResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST0210Service/svcGetCompanyListR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function svcGetCompanyList() As List(Of GST0210CompanyDTO)
End Interface

''' <summary>
''' IGST0220Service mirrors IGST0210Service for users: the same record actions over GST0220DTO plus
''' two parameterless list operations.
''' </summary>
<ServiceContract()>
Public Interface IGST0220Service
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(ByVal poEntity As GST0220DTO) As GST0220DTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(ByVal poEntity As GST0220DTO, ByVal poCRUDMode As eCRUDMode) As GST0220DTO

    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST0220DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(ByVal poEntity As GST0220DTO)

    ''' <summary>
    ''' As with the company exception list, the user exception list is returned whole in one message
    ''' rather than streamed.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IGST0220Service/svcGetUserExceptionList", ReplyAction:="http://tempuri.org/IGST0220Service/svcGetUserExceptionListResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST0220Service/svcGetUserExceptionListR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function svcGetUserExceptionList() As List(Of GST0220DTO)

    ''' <summary>
    ''' GST0220UserDTO is a separate data contract from GST0220DTO, so the client must know both
    ''' types to read this interface's replies.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IGST0220Service/svcGetUserList", ReplyAction:="http://tempuri.org/IGST0220Service/svcGetUserListResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST0220Service/svcGetUserListR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function svcGetUserList() As List(Of GST0220UserDTO)
End Interface

''' <summary>
''' IGST0230Service has no record operations, only one action under its own contract name.
''' </summary>
<ServiceContract()>
Public Interface IGST0230Service

    ''' <summary>
    ''' There are no arguments and no result, but the operation is not one-way. The client blocks
    ''' until the empty reply arrives and sees an R_ServiceExceptions fault if the operation fails.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IGST0230Service/sSetPasswordExpired", ReplyAction:="http://tempuri.org/IGST0230Service/sSetPasswordExpiredResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST0230Service/sSetPasswordExpiredR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub sSetPasswordExpired()
End Interface
