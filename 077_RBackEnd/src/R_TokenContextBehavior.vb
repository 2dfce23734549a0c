Imports System.ServiceModel.Channels
Imports System.ServiceModel.Configuration
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher

''' <summary>
''' Config-registrable endpoint behavior (019's DefaultEndPointBehavior) that puts
''' R_TokenContextInspector on the dispatch side of every endpoint; the server mirror of
''' R_Common.R_ServiceContextBehavior.
''' </summary>
Public Class R_TokenContextBehavior
    Inherits BehaviorExtensionElement
    Implements IEndpointBehavior

    ''' <summary>
    ''' Returns this class itself, so one type serves both as the configuration element and as the
    ''' endpoint behavior it builds.
    ''' </summary>
    Public Overrides ReadOnly Property BehaviorType() As System.Type
        Get
            Return GetType(R_TokenContextBehavior)
        End Get
    End Property

    ''' <summary>
    ''' WCF calls this when it applies the configured behavior. Each call returns a new instance, so
    ''' no state is shared between endpoints.
    ''' </summary>
    Protected Overrides Function CreateBehavior() As Object
        Return New R_TokenContextBehavior()
    End Function

    ''' <summary>
    ''' Each endpoint dispatcher gets its own inspector, so every incoming message on that endpoint
    ''' passes through R_TokenContextInspector before dispatch.
    ''' </summary>
    Public Sub ApplyDispatchBehavior(endpoint As ServiceEndpoint, endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        endpointDispatcher.DispatchRuntime.MessageInspectors.Add(New R_TokenContextInspector())
    End Sub

    ''' <summary>
    ''' The client side, binding parameters and validation are left untouched, so this behavior
    ''' changes nothing outside the dispatch runtime.
    ''' </summary>
    Public Sub ApplyClientBehavior(endpoint As ServiceEndpoint, clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
    End Sub

    Public Sub AddBindingParameters(endpoint As ServiceEndpoint, bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
    End Sub

    Public Sub Validate(endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
    End Sub
End Class
