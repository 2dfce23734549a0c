Imports System.ServiceModel
Imports System.ServiceModel.Description

''' <summary>
''' Builds service clients at WCF_DEFAULT_SERVICE_URL + the service's relative address, on the
''' configured RegularBinding or StreamingBinding, with the context behaviour that sends the
''' session and the access token.
''' </summary>
Public Class R_ServiceClientWrapper
    Public Shared Function R_GetServiceClient(Of I, C)(peType As e_ServiceClientType, pcServiceName As String) As C
        Dim loClient As Object = Activator.CreateInstance(GetType(C), _GetBinding(peType), _GetAddress(pcServiceName))
        Dim loEndpoint As ServiceEndpoint = CType(GetType(C).GetProperty("Endpoint").GetValue(loClient, Nothing), ServiceEndpoint)
        loEndpoint.Behaviors.Add(New R_ServiceContextBehavior())
        Return CType(loClient, C)
    End Function

    ''' <summary>A channel to one of the framework's own services (locking, upload, e-mail, security).</summary>
    Friend Shared Function _CreateChannel(Of I)(pcServiceName As String) As I
        Dim loFactory As New ChannelFactory(Of I)(_GetBinding(e_ServiceClientType.RegularService), _GetAddress(pcServiceName))
        loFactory.Endpoint.Behaviors.Add(New R_ServiceContextBehavior())
        Return loFactory.CreateChannel()
    End Function

    Friend Shared Sub _Close(poChannel As Object)
        Dim loChannel As ICommunicationObject = TryCast(poChannel, ICommunicationObject)
        If loChannel Is Nothing Then Exit Sub
        If loChannel.State = CommunicationState.Faulted Then loChannel.Abort() Else loChannel.Close()
    End Sub

    Private Shared Function _GetBinding(peType As e_ServiceClientType) As Channels.Binding
        Return New BasicHttpBinding(If(peType = e_ServiceClientType.StreamingService, "StreamingBinding", "RegularBinding"))
    End Function

    Private Shared Function _GetAddress(pcServiceName As String) As EndpointAddress
        Return New EndpointAddress(R_WCFUtility.R_GetWCFServiceUrl() & pcServiceName)
    End Function

    ''' <summary>Moves a service fault's error list, or any other error, into poEx.</summary>
    Friend Shared Sub _AddFault(poEx As R_Exception, ex As Exception)
        Dim loFault As FaultException(Of R_ServiceExceptions) = TryCast(ex, FaultException(Of R_ServiceExceptions))
        If loFault IsNot Nothing Then
            poEx.ErrorList.AddRange(loFault.Detail.Exceptions)
        Else
            poEx.Add(ex)
        End If
    End Sub
End Class
