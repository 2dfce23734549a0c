Imports System.Runtime.Serialization

Namespace GSM01100ServiceRef
    ''' <summary>
    ''' A transaction code as the service sends it: the serialized fields of GSM01100Back.GSM01100DTO.
    ''' </summary>
    <DataContract(Name:="GSM01100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01100Back"), Serializable()>
    Partial Public Class GSM01100DTO
        Inherits R_FrontEnd.R_DTOBase

        ''' <summary>
        ''' Every member is IsRequired, so deserializing a GSM01100DTO from a message that lacks any
        ''' of these elements fails with a SerializationException. No Name is given, so each element
        ''' on the wire is named exactly as its property, underscore included. Renaming a property
        ''' therefore changes the message the service must match.
        ''' </summary>
        <DataMember(IsRequired:=True)> Public Property _CPROPERTY_ID As String
        <DataMember(IsRequired:=True)> Public Property _CTRANSACTION_CODE As String
        <DataMember(IsRequired:=True)> Public Property _CTRANSACTION_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CMODULE_ID As String
        <DataMember(IsRequired:=True)> Public Property _CTABLE_NAME As String
        <DataMember(IsRequired:=True)> Public Property _CPROGRAM_ID As String
        <DataMember(IsRequired:=True)> Public Property _CREPORT_ID As String
        <DataMember(IsRequired:=True)> Public Property _CAFTER_APPROVAL_STATUS As String
        <DataMember(IsRequired:=True)> Public Property _CCOMPANY_ID As String
        <DataMember(IsRequired:=True)> Public Property _CUSER_ID As String
        <DataMember(IsRequired:=True)> Public Property _CLANG_ID As String
    End Class

    ''' <summary>WCF client of GSM01100Service; each call goes to the channel that ClientBase opens on first use.</summary>
    Partial Public Class GSM01100ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IGSM01100Service)
        Implements IGSM01100Service

        ''' <summary>
        ''' The binding and endpoint address come from the caller, not from a configuration section,
        ''' and nothing is sent when the client is constructed.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Returns a new GSM01100DTO deserialized from the reply, so poEntity itself is never
        ''' updated and callers must use the return value.
        ''' </summary>
        Public Function Svc_R_GetRecord(ByVal poEntity As GSM01100DTO) As GSM01100DTO Implements IGSM01100Service.Svc_R_GetRecord
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        ''' <summary>
        ''' Starts the same call without blocking. The record is available only from
        ''' EndSvc_R_GetRecord, given the IAsyncResult returned here.
        ''' </summary>
        Public Function BeginSvc_R_GetRecord(ByVal poEntity As GSM01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01100Service.BeginSvc_R_GetRecord
            Return Channel.BeginSvc_R_GetRecord(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' A fault from the service surfaces as an exception from this call, not from
        ''' BeginSvc_R_GetRecord.
        ''' </summary>
        Public Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As GSM01100DTO Implements IGSM01100Service.EndSvc_R_GetRecord
            Return Channel.EndSvc_R_GetRecord(result)
        End Function

        ''' <summary>
        ''' poCRUDMode is passed through unchanged with the entity. The saved record comes back as a
        ''' separate object, so callers read it from the return value and not from poEntity.
        ''' </summary>
        Public Function Svc_R_Save(ByVal poEntity As GSM01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As GSM01100DTO Implements IGSM01100Service.Svc_R_Save
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Function BeginSvc_R_Save(ByVal poEntity As GSM01100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01100Service.BeginSvc_R_Save
            Return Channel.BeginSvc_R_Save(poEntity, poCRUDMode, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be given the IAsyncResult from BeginSvc_R_Save. This call yields the saved record
        ''' or throws the service's fault.
        ''' </summary>
        Public Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As GSM01100DTO Implements IGSM01100Service.EndSvc_R_Save
            Return Channel.EndSvc_R_Save(result)
        End Function

        ''' <summary>
        ''' No record comes back, so success is simply the call returning without a fault.
        ''' </summary>
        Public Sub Svc_R_Delete(ByVal poEntity As GSM01100DTO) Implements IGSM01100Service.Svc_R_Delete
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function BeginSvc_R_Delete(ByVal poEntity As GSM01100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IGSM01100Service.BeginSvc_R_Delete
            Return Channel.BeginSvc_R_Delete(poEntity, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns nothing, but must still be called with the IAsyncResult from BeginSvc_R_Delete
        ''' to complete the delete and to surface any fault.
        ''' </summary>
        Public Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult) Implements IGSM01100Service.EndSvc_R_Delete
            Channel.EndSvc_R_Delete(result)
        End Sub
    End Class
End Namespace
