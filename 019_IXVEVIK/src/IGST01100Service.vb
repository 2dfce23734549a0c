Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports GST01100Back

''' <summary>
''' GST01100's approval checks, written from the proxy of 032 (get, save and delete under the
''' actions of the generic base contract as .NET names it).
''' </summary>
<ServiceContract()>
Public Interface IGST01100Service
    ''' <summary>
    ''' The Action and ReplyAction strings are matched literally against the SOAP action the client
    ''' sends and waits for. Renaming the method does not change them. The
    ''' R_IServicebaseOf_GST01100DTO part is the name WCF gives the generic base contract closed
    ''' over GST01100DTO.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(poEntity As GST01100DTO) As GST01100DTO

    ''' <summary>
    ''' The entity and the eCRUDMode value travel together in one request. The client receives the
    ''' GST01100DTO reply as a newly deserialized object, not as the instance it sent.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(poEntity As GST01100DTO, poCRUDMode As eCRUDMode) As GST01100DTO

    ''' <summary>
    ''' This is a Sub, but it is not marked one-way, so it stays request-reply. The caller waits for
    ''' the empty reply, and an R_ServiceExceptions fault raised during the delete reaches it under
    ''' the Fault action given below.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GST01100DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(poEntity As GST01100DTO)

    ''' <summary>
    ''' From here on the actions use the contract's own name instead of the generic base name. The
    ''' client must address these four operations as IGST01100Service operations.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IGST01100Service/GetApprovalDescription", ReplyAction:="http://tempuri.org/IGST01100Service/GetApprovalDescriptionResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST01100Service/GetApprovalDescriptionR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function GetApprovalDescription(poParam As GST01100DTO) As GST01100DTO

    ''' <summary>
    ''' Parameter names become element names in the wrapped request body. Renaming poParam here or
    ''' in the neighbouring checks stops an existing client's calls from binding, even though the
    ''' action is unchanged.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IGST01100Service/CheckApprovalUser", ReplyAction:="http://tempuri.org/IGST01100Service/CheckApprovalUserResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST01100Service/CheckApprovalUserR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function CheckApprovalUser(poParam As GST01100DTO) As GST01100DTO

    <OperationContract(Action:="http://tempuri.org/IGST01100Service/CheckUserRight", ReplyAction:="http://tempuri.org/IGST01100Service/CheckUserRightResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST01100Service/CheckUserRightR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function CheckUserRight(poParam As GST01100DTO) As GST01100DTO

    ''' <summary>
    ''' Unlike the three checks above, Validation answers with a bare Integer rather than a
    ''' GST01100DTO. This contract gives no meaning to its values.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/IGST01100Service/Validation", ReplyAction:="http://tempuri.org/IGST01100Service/ValidationResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/IGST01100Service/ValidationR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Validation(poParam As GST01100DTO) As Integer

End Interface
