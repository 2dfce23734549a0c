Imports System.ServiceModel
Imports R_FrontEnd

''' <summary>
''' WCF client of the login and security policy service (R_SecurityPolicyService.svc); R_Channel
''' makes its calls.
''' </summary>
Public Class R_SecurityPolicyServiceClient
    Inherits ClientBase(Of IR_SecurityPolicyService)

    Public Const C_ServiceName As String = "R_SecurityPolicyService.svc"

    Public Sub New(poBinding As Channels.Binding, poAddress As EndpointAddress)
        MyBase.New(poBinding, poAddress)
    End Sub

    ''' <summary>A client at the configured service address, sending the session and the token.</summary>
    Public Shared Function R_GetClient() As R_SecurityPolicyServiceClient
        Return R_ServiceClientWrapper.R_GetServiceClient(Of IR_SecurityPolicyService, R_SecurityPolicyServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
    End Function

    Public ReadOnly Property R_Channel As IR_SecurityPolicyService
        Get
            Return Channel
        End Get
    End Property
End Class
