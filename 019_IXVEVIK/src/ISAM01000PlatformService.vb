Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports SAM01000Back

''' <summary>
''' CompanyPlatform's get, save and delete of a company's platform, written from the proxy of 057
''' (the actions of the generic base contract as .NET names it).
''' </summary>
<ServiceContract()>
Public Interface ISAM01000PlatformService
    ''' <summary>
    ''' The actions name R_IServicebaseOf_PlatformDTO, not ISAM01000PlatformService. This interface
    ''' therefore answers messages addressed to the generic base contract closed over PlatformDTO,
    ''' while declaring the three operations itself.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_GetRecordResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_GetRecord(poEntity As PlatformDTO) As PlatformDTO

    ''' <summary>
    ''' poEntity and poCRUDMode become element names in the wrapped request body, so they must match
    ''' the names the client serializes.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_SaveResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Function Svc_R_Save(poEntity As PlatformDTO, poCRUDMode As eCRUDMode) As PlatformDTO

    ''' <summary>
    ''' This is a Sub but still request-reply. A failed delete returns the R_ServiceExceptions fault
    ''' to the caller instead of being lost.
    ''' </summary>
    <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_DeleteResponse")>
    <FaultContract(GetType(R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_PlatformDTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions")>
    Sub Svc_R_Delete(poEntity As PlatformDTO)

End Interface
