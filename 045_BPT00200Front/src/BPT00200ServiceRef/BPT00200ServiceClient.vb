Imports System.ServiceModel

Namespace BPT00200ServiceRef
    ''' <summary>
    ''' Client of BPT00200Service/BPT00200Service.svc (IBPT00200Service), made by
    ''' R_ServiceClientWrapper with the binding and address of the service.
    ''' </summary>
    Public Class BPT00200ServiceClient
        Inherits ClientBase(Of IBPT00200Service)

        Public Sub New(ByVal binding As Channels.Binding, ByVal remoteAddress As EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        Public Function Svc_R_GetRecord(ByVal poEntity As BPT00200DTO) As BPT00200DTO
            Return Channel.Svc_R_GetRecord(poEntity)
        End Function

        Public Function Svc_R_Save(ByVal poEntity As BPT00200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPT00200DTO
            Return Channel.Svc_R_Save(poEntity, poCRUDMode)
        End Function

        Public Sub Svc_R_Delete(ByVal poEntity As BPT00200DTO)
            Channel.Svc_R_Delete(poEntity)
        End Sub

        Public Function getDefaultTermCondition(ByVal poParam As String) As BPT00200DTO
            Return Channel.getDefaultTermCondition(poParam)
        End Function

        Public Sub doApproveProcess(ByVal poParam As BPT00200DTO)
            Channel.doApproveProcess(poParam)
        End Sub

        Public Sub doRejectProcess(ByVal poParam As BPT00200DTO)
            Channel.doRejectProcess(poParam)
        End Sub

        Public Sub doRedraftProcess(ByVal poParam As BPT00200DTO)
            Channel.doRedraftProcess(poParam)
        End Sub

        Public Sub doSubmitProcess(ByVal poParam As BPT00200DTO)
            Channel.doSubmitProcess(poParam)
        End Sub

        Public Function getReferenceNo(ByVal poParam As BPT00200DTO) As BPT00200DTO
            Return Channel.getReferenceNo(poParam)
        End Function

        Public Function getEnableApproveReject(ByVal poParam As String) As Boolean
            Return Channel.getEnableApproveReject(poParam)
        End Function

        Public Function checkEditFromTenantApps(ByVal poParam As BPT00200DTO) As Boolean
            Return Channel.checkEditFromTenantApps(poParam)
        End Function
    End Class
End Namespace
