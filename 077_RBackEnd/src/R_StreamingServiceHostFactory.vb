Imports System.ServiceModel
Imports System.ServiceModel.Activation
Imports System.ServiceModel.Description
Imports R_Common.R_Utility
''' <summary>
''' Service host factory matching the regular one step for step, except that the binding settings
''' come from the StreamingBinding configuration.
''' </summary>
Public Class R_StreamingServiceHostFactory
    Inherits ServiceHostFactory
    ''' <summary>
    ''' The config file must hold a basicHttpBinding entry with this name, or constructing the
    ''' binding fails; the behavior entries are shared with the regular factory.
    ''' </summary>
    Const BindingConfigName = "StreamingBinding"
    Const ServiceBehaviorConfigName = "DefaultServiceBehavior"
    Const EndPointBehaviorConfigName = "DefaultEndPointBehavior"
    Protected Overrides Function CreateServiceHost(ByVal serviceType As System.Type, ByVal baseAddresses() As System.Uri) As System.ServiceModel.ServiceHost
        Dim host As ServiceHost
        Dim binding As Channels.Binding
        Dim endpoint As ServiceEndpoint
        Dim serviceContract As Type = Nothing

        Dim listInterfaceCount As Integer

        host = New ServiceHost(serviceType, baseAddresses)
        binding = New BasicHttpBinding(BindingConfigName)

        '-----------initiate endpoint------------
        listInterfaceCount = serviceType.GetInterfaces.Count
        ' Zero interfaces throws EBC002, and one interface is taken as the contract. Several
        ' interfaces require one named "I" plus the class name, ignoring case; for example,
        ' FileService needs IFileService. Otherwise EBC003 is thrown.
        If listInterfaceCount < 1 Then
            Throw New Exception(R_ExternalException.R_GetMessageError("EBC002") & " " & serviceType.Name)
        Else
            If listInterfaceCount > 1 Then
                Dim compareName As Boolean = False
                For Each servContract As Type In serviceType.GetInterfaces
                    If servContract.Name.Equals("I" + serviceType.Name, StringComparison.InvariantCultureIgnoreCase) Then
                        compareName = True
                        serviceContract = servContract
                        Exit For
                    End If
                Next
                If compareName = False Then
                    Throw New Exception(R_ExternalException.R_GetMessageError("EBC003") & " " & serviceType.Name)
                End If
            Else
                'jika hanya satu artinya dia service contractnya
                serviceContract = serviceType.GetInterfaces.First
            End If

        End If

        '---------------------------------------------
        endpoint = host.AddServiceEndpoint(serviceContract, binding, "")

        '----------get servicebehavior
        Dim listServiceBehavior As List(Of IServiceBehavior)
        Dim listEndpointBehavior As List(Of IEndpointBehavior)
        ' The single endpoint sits at the base address (empty relative address). Each configured
        ' service behavior is added unless the description already holds one of that type.
        listServiceBehavior = _GetServiceBehavior(ServiceBehaviorConfigName)
        For Each servBehavior As IServiceBehavior In listServiceBehavior
            If Not host.Description.Behaviors.Contains(servBehavior.GetType) Then
                host.Description.Behaviors.Add(servBehavior)
            End If

        Next
        '----------get endpointbehavior
        listEndpointBehavior = _GetEndPointBehavior(EndPointBehaviorConfigName)
        ' Each configured endpoint behavior is attached to every endpoint whose behaviors lack
        ' that type.
        For Each svcEndPoint As ServiceEndpoint In host.Description.Endpoints
            For Each endPointBehavior As IEndpointBehavior In listEndpointBehavior
                If Not svcEndPoint.Behaviors.Contains(endPointBehavior.GetType) Then
                    svcEndPoint.Behaviors.Add(endPointBehavior)
                End If
            Next

        Next

        Return host
    End Function
End Class
