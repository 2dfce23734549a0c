' Reads WCF settings from the application configuration: a service base URL from appSettings, the
' service and endpoint behaviors named in the system.serviceModel behaviors section, and a
' BasicHttpBinding whose configuration name depends on an attribute on a type. The default URL and
' the behaviors section are cached in shared fields on first use, so later calls do not read
' configuration again. Behavior objects are produced by invoking each configuration element's
' non-public CreateBehavior method through reflection.
Imports System.Collections.Generic
Imports System.Configuration
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Configuration
Imports System.Reflection

Namespace R_Common
Public Class R_WCFUtility
    Private Const _DefaultServiceConfigName As String = "WCF_DEFAULT_SERVICE_URL"
    Private Const _RegularBindingConfigName As String = "RegularBinding"
    Private Const _StreamingBindingConfigName As String = "StreamingBinding"
    Private Const _EndPointBehaviorConfigName As String = "DefaultEndPointBehavior"
    Private Const _ServiceBehaviorConfigName As String = "DefaultServiceBehavior"

    ''' <summary>
    ''' Filled only for the default key, and only after its first lookup succeeds; other keys are
    ''' read from configuration on every call.
    ''' </summary>
    Private Shared _DefaultServiceUrl As String = Nothing
    ''' <summary>
    ''' Loaded once by _InitSection when a behavior lookup first finds it empty, then shared by both
    ''' behavior functions.
    ''' </summary>
    Private Shared loBehaviorSection As BehaviorsSection = Nothing

    ''' <summary>
    ''' Get WCF Service Url From Configuration File 
    ''' </summary>
    Public Shared Function R_GetWCFServiceUrl(Optional ByVal pcServiceName As String = _DefaultServiceConfigName) As String
        Dim lcRtn As String

        lcRtn = ""
        ' Any failure ends in the Catch and returns an empty string, e.g. a missing key makes
        ' AppSettings return Nothing, so calling Trim on it throws.
        Try
            ' Get Data From Configuration
            If pcServiceName.Equals(_DefaultServiceConfigName, StringComparison.InvariantCultureIgnoreCase) AndAlso Not String.IsNullOrEmpty(_DefaultServiceUrl) Then
                lcRtn = _DefaultServiceUrl
                Return lcRtn
            End If

            lcRtn = ConfigurationManager.AppSettings(pcServiceName.Trim).Trim
            ' Guarantees a trailing slash: a value ending in "svc" becomes "svc/", while one
            ' already ending in "/" is left as is.
            lcRtn += IIf(Right(lcRtn, 1) = "/", "", "/")

            If pcServiceName.Equals(_DefaultServiceConfigName, StringComparison.InvariantCultureIgnoreCase) Then
                _DefaultServiceUrl = lcRtn
            End If
        Catch ex As Exception
            lcRtn = ""
        End Try

        Return lcRtn
    End Function

    ''' <summary>
    ''' Opens the running application's own config file as a mapped exe configuration and stores its
    ''' behaviors section. It does not check the cache itself; callers do that first.
    ''' </summary>
    Private Shared Sub _InitSection()

        ' Get Configuration Of The Service Model
        Dim loConfiguration As System.Configuration.Configuration = Nothing
        Dim lcExeConfigPath As String = Nothing
        Dim loFileMap As ExeConfigurationFileMap = Nothing
        Dim loWCFConfigGroup As ServiceModelSectionGroup = Nothing

        ' Get the executing application's configuration file.
        lcExeConfigPath = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile

        ' Map the file to an ExeConfigurationFileMap object.
        loFileMap = New ExeConfigurationFileMap
        loFileMap.ExeConfigFilename = lcExeConfigPath

        ' Open the Exe configuration as a Configuration object.
        loConfiguration = ConfigurationManager.OpenMappedExeConfiguration(loFileMap, ConfigurationUserLevel.None)

        ' Get the serviceModel section.
        loWCFConfigGroup = TryCast(loConfiguration.SectionGroups("system.serviceModel"), ServiceModelSectionGroup)

        ' Get the behavior section of the serviceModel.
        loBehaviorSection = DirectCast(loWCFConfigGroup.Sections("behaviors"), BehaviorsSection)

    End Sub

    ''' <summary>
    ''' Elements without a CreateBehavior method, or whose result is not an IServiceBehavior, are
    ''' skipped. The list can therefore be shorter than the configured entries, or empty.
    ''' </summary>
    Public Shared Function _GetServiceBehavior(Optional ByVal pcName As String = _ServiceBehaviorConfigName) As List(Of IServiceBehavior)
        Dim lcBe As ServiceBehaviorElement = Nothing
        Dim loServiceBehaviors As New List(Of IServiceBehavior)

        If loBehaviorSection Is Nothing Then
            _InitSection()
        End If

        lcBe = loBehaviorSection.ServiceBehaviors(pcName)

        For Each behaviorExtElm As BehaviorExtensionElement In lcBe
            Dim lcBehaviorExtElem As Type
            lcBehaviorExtElem = behaviorExtElm.GetType()
            ' CreateBehavior is not public on BehaviorExtensionElement, so it is found with the
            ' Instance and NonPublic flags and invoked with no arguments.
            Dim lcCreateBehaviorMethod As MethodInfo = lcBehaviorExtElem.GetMethod("CreateBehavior", System.Reflection.BindingFlags.Instance _
                                                        Or System.Reflection.BindingFlags.NonPublic)
            If lcCreateBehaviorMethod IsNot Nothing Then

                Dim obj As IServiceBehavior = TryCast(lcCreateBehaviorMethod.Invoke(behaviorExtElm, Nothing), IServiceBehavior)
                If obj IsNot Nothing Then
                    loServiceBehaviors.Add(obj)
                End If
            End If
        Next


        Return loServiceBehaviors
    End Function

    ''' <summary>
    ''' Same steps as _GetServiceBehavior, applied to the endpointBehaviors collection and the
    ''' IEndpointBehavior results.
    ''' </summary>
    Public Shared Function _GetEndPointBehavior(Optional ByVal pcName As String = _EndPointBehaviorConfigName) As List(Of IEndpointBehavior)
        Dim lcBe As EndpointBehaviorElement = Nothing
        Dim loEndPointsBehaviors As New List(Of IEndpointBehavior)

        If loBehaviorSection Is Nothing Then
            _InitSection()
        End If


        lcBe = loBehaviorSection.EndpointBehaviors(pcName)

        For Each behaviorExtElm As BehaviorExtensionElement In lcBe
            Dim lcBehaviorExtElem As Type
            lcBehaviorExtElem = behaviorExtElm.GetType()
            Dim lcCreateBehaviorMethod As MethodInfo = lcBehaviorExtElem.GetMethod("CreateBehavior", System.Reflection.BindingFlags.Instance _
                                                        Or System.Reflection.BindingFlags.NonPublic)
            If lcCreateBehaviorMethod IsNot Nothing Then

                Dim obj As IEndpointBehavior = TryCast(lcCreateBehaviorMethod.Invoke(behaviorExtElm, Nothing), IEndpointBehavior)
                If obj IsNot Nothing Then
                    loEndPointsBehaviors.Add(obj)
                End If
            End If
        Next


        Return loEndPointsBehaviors
    End Function

    Public Shared Function _GetBinding(ByVal poType As Type) As Binding
        Dim loBn As Binding = Nothing
        Dim lcBnName As String = Nothing

        lcBnName = _RegularBindingConfigName


        ' Inherited attributes count as well. More than one R_BindingModeAttribute makes
        ' SingleOrDefault throw, and no attribute keeps the regular binding name.
        Dim loBinAttr As R_BindingModeAttribute = DirectCast(poType.GetCustomAttributes(GetType(R_BindingModeAttribute), True).SingleOrDefault(), R_BindingModeAttribute)
        If loBinAttr IsNot Nothing Then
            Select Case loBinAttr.BindingMode
                Case eBindingMode.Regular
                    lcBnName = _RegularBindingConfigName
                Case eBindingMode.Streaming
                    lcBnName = _StreamingBindingConfigName
            End Select
        End If

        ' The string constructor loads the basicHttpBinding configuration entry with this name, so
        ' the configuration file must define both the regular and the streaming binding names.
        loBn = New BasicHttpBinding(lcBnName)

        Return loBn
    End Function
End Class
End Namespace
