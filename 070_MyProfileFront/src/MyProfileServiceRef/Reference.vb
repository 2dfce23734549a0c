Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace MyProfileServiceRef
    ''' <summary>
    ''' The signed-in user's profile as MyProfileService sends it (MyProfileBack.MyProfileDTO).
    ''' </summary>
    <DataContract(Name:="MyProfileDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/MyProfileBack"), Serializable()>
    Public Class MyProfileDTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' Every member below is required, so the DataContractSerializer throws when a reply lacks
        ''' one of these elements. An element that is present but nil still reads back as Nothing.
        ''' No Name or Order is given, so each property name, underscore included, is the element
        ''' name on the wire. Members are written after those of R_DTOBase, in alphabetical order of
        ''' name, so renaming one breaks the exchange with the service.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        <DataMember(IsRequired:=True)> Public Property _CUSER_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CEMAIL_ADDRESS As String
        <DataMember(IsRequired:=True)> Public Property _CPOSITION As String
        <DataMember(IsRequired:=True)> Public Property _CCULTURE_ID As String
        ''' <summary>
        ''' Nullable(Of Date) lets this element arrive as nil and read back as Nothing, where a
        ''' plain Date would need a value. The element itself must still be present.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DLAST_UPDATE_PSWD As Nullable(Of Date)
        <DataMember(IsRequired:=True)> Public Property _CUSER_LOGIN As String
        ''' <summary>
        ''' _DDATE is text rather than a Date, so it passes through in whatever format the service
        ''' writes, with no parsing on this side.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _DDATE As String
    End Class

    ''' <summary>
    ''' MyProfileService: the get, save and delete of the generic base contract.
    ''' </summary>
    <ServiceContract()>
    Public Interface IMyProfileService
        ''' <summary>
        ''' WCF matches a request and its reply by these Action strings, so they must equal the
        ''' service's exactly. The FaultContract lets a fault carrying R_ServiceExceptions reach the
        ''' caller as FaultException(Of R_ServiceExceptions) instead of an untyped fault.
        ''' </summary>
        <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_GetRecordResponse")>
        <FaultContract(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function Svc_R_GetRecord(ByVal poEntity As MyProfileDTO) As MyProfileDTO
        ''' <summary>
        ''' The CRUD mode travels beside the entity, and the reply is the entity as the service
        ''' returns it after the save.
        ''' </summary>
        <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_SaveResponse")>
        <FaultContract(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function Svc_R_Save(ByVal poEntity As MyProfileDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As MyProfileDTO
        ''' <summary>
        ''' There is no IsOneWay here, so this stays request-reply. The call waits for the empty
        ''' reply, which means a server fault reaches the caller.
        ''' </summary>
        <OperationContract(Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_DeleteResponse")>
        <FaultContract(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_MyProfileDTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>
        Sub Svc_R_Delete(ByVal poEntity As MyProfileDTO)
    End Interface

    ''' <summary>
    ''' Each method hands its arguments to Channel, the proxy that ClientBase builds from the given
    ''' binding and address and opens on first use. After a communication failure the channel is
    ''' faulted and the client has to be aborted and replaced.
    ''' </summary>
    Public Class MyProfileServiceClient
        Inherits ClientBase(Of IMyProfileService)
        Implements IMyProfileService

        ''' <summary>
        ''' This is the only constructor: binding and address come from the caller, so no endpoint
        ''' is read from configuration.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Function Svc_R_GetRecord(ByVal poEntity As MyProfileDTO) As MyProfileDTO Implements IMyProfileService.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        Public Function Svc_R_Save(ByVal poEntity As MyProfileDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As MyProfileDTO Implements IMyProfileService.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Sub Svc_R_Delete(ByVal poEntity As MyProfileDTO) Implements IMyProfileService.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

    End Class
End Namespace
