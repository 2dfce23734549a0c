' Lets a WCF client endpoint, configured through a behavior extension element or in code, run
' R_ServiceContextMessageInspector on its outgoing requests and incoming replies. Configuration
' calls CreateBehavior to get the endpoint behavior, and WCF then calls ApplyClientBehavior while
' building the client runtime. That is where the inspector is attached.
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports System.ServiceModel.Configuration
Imports System.ServiceModel.Channels

Namespace R_Common
Public Class R_ServiceContextBehavior
    Inherits BehaviorExtensionElement
    Implements IEndpointBehavior

#Region "Endpoint Methods"

    Public Sub ApplyClientBehavior(endpoint As ServiceEndpoint, clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
        clientRuntime.MessageInspectors.Add(New R_ServiceContextMessageInspector())
    End Sub

    ''' <summary>
    ''' Adds nothing on the service side, so a service endpoint given this behavior neither reads
    ''' nor writes context headers through it.
    ''' </summary>
    Public Sub ApplyDispatchBehavior(endpoint As ServiceEndpoint, endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior

    End Sub

#End Region

#Region "Behavior Methods"
    ''' <summary>
    ''' Reports the same type CreateBehavior returns, because this class acts as both the
    ''' configuration element and the behavior.
    ''' </summary>
    Public Overrides ReadOnly Property BehaviorType() As System.Type
        Get
            Return GetType(R_ServiceContextBehavior)
        End Get
    End Property

    Protected Overrides Function CreateBehavior() As Object
        Return New R_ServiceContextBehavior()
    End Function
#End Region

    Public Sub AddBindingParameters(ByVal endpoint As System.ServiceModel.Description.ServiceEndpoint, ByVal bindingParameters As System.ServiceModel.Channels.BindingParameterCollection) Implements System.ServiceModel.Description.IEndpointBehavior.AddBindingParameters
    End Sub

    Public Sub Validate(ByVal endpoint As System.ServiceModel.Description.ServiceEndpoint) Implements System.ServiceModel.Description.IEndpointBehavior.Validate
    End Sub
End Class
End Namespace
