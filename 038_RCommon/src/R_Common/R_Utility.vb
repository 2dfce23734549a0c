Imports System.Management


Imports System.Xml.Serialization
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Web
Imports System.Configuration
Imports System.ServiceModel.Configuration
Imports System.ServiceModel.Description
Imports System.Reflection
Imports System.Resources
Imports System.Globalization
Imports System.Security.Cryptography
Imports HelperStreamExtensionLibrary

Namespace R_Common
    ''' <summary>
    ''' Stateless shared helpers, apart from two cached fields: the WCF behaviors section and the
    ''' flag set by a successful _GetProperBehavior check. The remaining members are independent
    ''' utilities for messages, conversions, serialization, encryption and files.
    ''' </summary>
    Public Class R_Utility

        ''' <summary>
        ''' Key text passed to Encrypt and Decrypt for the two hex constants below; Decrypt trims
        ''' and upper-cases it before building the key.
        ''' </summary>
        Private Const STR_SaltKey As String = "SaltKey"
        ''' <summary>
        ''' Hex ciphertext that is decrypted with STR_SaltKey at run time. The result names the
        ''' registry value or appSettings key that _GetProperBehavior reads.
        ''' </summary>
        Private Const STR_ProperBehavior As String = "861FE5A68C209AD4896F560101D3B058"
        ''' <summary>
        ''' Hex ciphertext that is decrypted with STR_SaltKey into the text of the exception
        ''' _GetProperBehavior throws when its check fails.
        ''' </summary>
        Private Const STR_ProperMessage As String = "7F5586BF911E4B9F5AD6B970132C92CB20E50C588A8BE0BC94F07F267A28215A"

        ''' <summary>
        ''' Filled lazily by _InitSection on the first behavior lookup and never reset, so
        ''' configuration edits made after that first call are not picked up.
        ''' </summary>
        Private Shared loBehaviorSection As BehaviorsSection = Nothing
        ''' <summary>
        ''' Becomes True only after a successful comparison in _GetProperBehavior; later calls then
        ''' return without reading the registry, configuration or WMI again.
        ''' </summary>
        Private Shared llRunningProperly As Boolean = False
        ''' <summary>
        ''' Opens the current AppDomain's configuration file as a mapped exe configuration so that
        ''' system.serviceModel can be read as typed sections. If that group is absent, TryCast
        ''' yields Nothing and the last line fails with a NullReferenceException.
        ''' </summary>
        Private Shared Sub _InitSection()
            'Inisiate BehaviorSection
            Dim lcExecutingAsmPath As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
            Dim lcExeConfigMap As New ExeConfigurationFileMap With {.ExeConfigFilename = lcExecutingAsmPath}
            Dim loConfig As Configuration = ConfigurationManager.OpenMappedExeConfiguration(lcExeConfigMap, ConfigurationUserLevel.None)
            Dim loServiceModelSectionGroup = TryCast(loConfig.SectionGroups("system.serviceModel"), ServiceModelSectionGroup)
            loBehaviorSection = loServiceModelSectionGroup.Sections.Item("behaviors")
        End Sub

        ''' <summary>
        ''' Turns the named serviceBehaviors entry from configuration into live IServiceBehavior
        ''' objects, in configuration order. An entry with no child elements gives an empty list.
        ''' </summary>
        Public Shared Function _GetServiceBehavior(pcName As String) As List(Of IServiceBehavior)

            Dim loResult As New List(Of IServiceBehavior)

            ' Lazy load, shared with _GetEndPointBehavior through the same cached section.
            If loBehaviorSection Is Nothing Then
                _InitSection()
            End If

            Dim loBehavior As ServiceBehaviorElement = loBehaviorSection.ServiceBehaviors(pcName)

            ' Each child element is a BehaviorExtensionElement whose CreateBehavior is not public,
            ' so it is found through reflection with the NonPublic and Instance flags.
            For Each loElement As BehaviorExtensionElement In loBehavior
                'Get element type
                Dim loElType As Type = loElement.GetType
                'We need to call a non-public instance method on the element instance
                Dim loMethInfo As MethodInfo = loElType.GetMethod("CreateBehavior", BindingFlags.Instance Or BindingFlags.NonPublic)
                If loMethInfo IsNot Nothing Then
                    ' TryCast drops any created object that is not a service behavior, so such
                    ' elements are skipped silently rather than failing.
                    Dim loNewBehavior As IServiceBehavior = TryCast(loMethInfo.Invoke(loElement, Nothing), IServiceBehavior)
                    If loNewBehavior IsNot Nothing Then
                        loResult.Add(loNewBehavior)
                    End If

                End If

            Next

            Return loResult

        End Function

        ''' <summary>
        ''' Endpoint counterpart of _GetServiceBehavior: same lazy load and reflection steps,
        ''' applied to the endpointBehaviors collection and filtered to IEndpointBehavior.
        ''' </summary>
        Public Shared Function _GetEndPointBehavior(pcName As String) As List(Of IEndpointBehavior)

            Dim loResult As New List(Of IEndpointBehavior)

            If loBehaviorSection Is Nothing Then
                _InitSection()
            End If

            Dim loBehavior As EndpointBehaviorElement = loBehaviorSection.EndpointBehaviors(pcName)

            For Each loElement As BehaviorExtensionElement In loBehavior
                'Get element type
                Dim loElType As Type = loElement.GetType
                'We need to call a non-public instance method on the element instance
                Dim loMethInfo As MethodInfo = loElType.GetMethod("CreateBehavior", BindingFlags.Instance Or BindingFlags.NonPublic)
                If loMethInfo IsNot Nothing Then
                    ' Non-endpoint results become Nothing here and are left out of the list.
                    Dim loNewBehavior As IEndpointBehavior = TryCast(loMethInfo.Invoke(loElement, Nothing), IEndpointBehavior)
                    If loNewBehavior IsNot Nothing Then
                        loResult.Add(loNewBehavior)
                    End If

                End If

            Next

            Return loResult

        End Function


        ''' <summary>
        ''' Compares an encrypted token stored on the machine with the processor id from
        ''' _GetBehaviorId. The token comes from the registry in design mode and from appSettings
        ''' otherwise. Only the missing-registry-value case keeps its own message; every other
        ''' failure, including a mismatch, a missing key or a decrypt error, becomes an exception
        ''' with the decrypted STR_ProperMessage text.
        ''' </summary>
        Public Shared Sub _GetProperBehavior(Optional llDesignTime As Boolean = False)
            If llRunningProperly Then
                Return
            End If
            Try
                Dim lcBehavioartext As String

                If llDesignTime Then
                    Dim loKey As RegistryKey
                    ' Opened read-only. If the subkey does not exist, OpenSubKey returns Nothing
                    ' and GetValue throws; the Catch then reports that with the generic message,
                    ' not the serial-number one.
                    loKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Sollania\R_FrontEnd", False)

                    ' The "0" default marks a missing value, so it can be told apart from a stored
                    ' token.
                    lcBehavioartext = loKey.GetValue(Decrypt(STR_ProperBehavior, STR_SaltKey), "0")
                    If lcBehavioartext = "0" Then
                        ' "RFE" is only a marker; the Catch below turns it into the readable
                        ' serial-number message.
                        Throw New Exception("RFE") 'R_FrontEnd - Cannot Find Serial Number
                    End If
                Else
                    ' A missing appSettings key gives Nothing, so Trim throws and the generic
                    ' failure message is raised.
                    lcBehavioartext = ConfigurationManager.AppSettings(Decrypt(STR_ProperBehavior, STR_SaltKey)).Trim
                End If


                ' The stored token is itself encrypted with STR_SaltKey. After decrypting and
                ' trimming, it must equal the processor id exactly (case-sensitive).
                If Not _GetBehaviorId().Equals(Decrypt(lcBehavioartext, STR_SaltKey).Trim) Then
                    Throw New Exception("")
                End If

                llRunningProperly = True

            Catch ex As Exception
                ' This Catch also receives the empty-message exception thrown for a mismatch, so
                ' that case falls through to the generic message.
                If ex.Message.Trim = "RFE" Then
                    Throw New Exception("R_FrontEnd - Cannot Find Serial Number")
                End If
                Throw New Exception(Decrypt(STR_ProperMessage, STR_SaltKey))
            End Try

        End Sub


        ''' <summary>
        ''' Returns the trimmed ProcessorId of the first Win32_Processor instance that has one. If
        ''' WMI returns no usable value, the fixed fallback string is returned, so the result is
        ''' never Nothing.
        ''' </summary>
        Public Shared Function _GetBehaviorId() As String
            Dim lcId As String = "D3f4ult3861772"
            Dim loMO As ManagementObject
            Dim loMOS As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_Processor")
            For Each loMO In loMOS.Get
                If loMO("ProcessorId") IsNot Nothing Then
                    lcId = loMO("ProcessorId").ToString.Trim
                    ' Only the first processor with an id counts, so on multi-socket machines the
                    ' result depends on WMI enumeration order.
                    Exit For
                End If
            Next
            Return lcId
        End Function

        ''' <summary>
        ''' Same pattern as _GetBehaviorId, but reads SerialNumber from Win32_OperatingSystem and
        ''' uses the same fallback string.
        ''' </summary>
        Public Shared Function _GetBehaviorSerialId() As String
            Dim lcId As String = "D3f4ult3861772"
            Dim loMO As ManagementObject
            Dim loMOS As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_OperatingSystem")
            For Each loMO In loMOS.Get
                If loMO("SerialNumber") IsNot Nothing Then
                    lcId = loMO("SerialNumber").ToString.Trim
                    Exit For
                End If
            Next
            Return lcId
        End Function

        ''' <summary>
        ''' This wrapper and the seven below forward unchanged to R_Context, so keys and stored
        ''' objects are shared with direct R_Context callers.
        ''' </summary>
        Public Shared Sub R_SetStreamingContext(ByVal poData As Dictionary(Of String, Object))
            R_Context.R_SetStreamingContext(poData)
        End Sub

        Public Shared Sub R_SetStreamingContext(ByVal pcKey As String, ByVal poObject As Object)
            R_Context.R_SetStreamingContext(pcKey, poObject)
        End Sub

        Public Shared Function R_GetStreamingContext(ByVal pcKey As String) As Object
            Return R_Context.R_GetStreamingContext(pcKey)
        End Function

        Public Shared Function R_GetStreamingContext() As Dictionary(Of String, Object)
            Return R_Context.R_GetStreamingContext()
        End Function

        ''' <summary>
        ''' Separate store from the streaming context above; each pair of Set and Get must use the
        ''' same family.
        ''' </summary>
        Public Shared Sub R_SetContext(ByVal poData As Dictionary(Of String, Object))
            R_Context.R_SetContext(poData)
        End Sub

        Public Shared Sub R_SetContext(ByVal pcKey As String, ByVal poObject As Object)
            R_Context.R_SetContext(pcKey, poObject)
        End Sub

        Public Shared Function R_GetContext(ByVal pcKey As String) As Object
            Return R_Context.R_GetContext(pcKey)
        End Function

        Public Shared Function R_GetContext() As Dictionary(Of String, Object)
            Return R_Context.R_GetContext()
        End Function

        ''' <summary>
        ''' Looks up message text by assembly name. It first searches already-loaded assemblies by
        ''' simple name, ignoring case, and only then loads "&lt;name&gt;.dll". Errors are returned
        ''' as text, not thrown: for example, an unloadable "Fin" with id "E01" returns "[E01] -
        ''' N/A".
        ''' </summary>
        Public Shared Function R_GetMessage(ByVal pcDllname As String, ByVal pcMsgId As String, Optional ByVal poCulture As CultureInfo = Nothing, Optional ByVal pcResourceName As String = "") As String
            Dim lcMessage As String = ""
            Try
                Dim loAsm As Assembly = (From loAssembly As Assembly In AppDomain.CurrentDomain.GetAssemblies() _
                            Where loAssembly.GetName().Name.Equals(pcDllname.Trim(), StringComparison.InvariantCultureIgnoreCase) _
                            Select loAssembly).FirstOrDefault()

                If loAsm Is Nothing Then
                    Try
                        loAsm = System.Reflection.Assembly.LoadFrom(pcDllname.Trim() & ".dll")
                    Catch ex As Exception
                        ' The "N/A" text ends up in the returned string through the outer Catch.
                        Throw New Exception("N/A")
                    End Try

                End If
                Dim lcNamespace As String = pcDllname.Trim()
                Dim lcResource As String = pcResourceName.Trim()
                ' Default resource: for pcDllname "Fin.Core" and no resource name, the base name
                ' becomes "Fin.Core.fin.core_msgrsc".
                If String.IsNullOrEmpty(pcResourceName) Then
                    lcResource = lcNamespace.ToLower & "_msgrsc"
                End If

                ' Culture priority: the argument first, then CULTURE from the internal context if
                ' that context exists, otherwise the thread's UI culture.
                Dim loculture = poCulture
                If poCulture Is Nothing Then
                    If R_Context._GetInternalContext() Is Nothing Then
                        loculture = System.Threading.Thread.CurrentThread.CurrentUICulture
                    Else
                        loculture = New CultureInfo(R_Context._GetInternalContext("CULTURE").ToString())
                    End If

                End If


                Dim loResourceMgr As New ResourceManager(lcNamespace & "." & lcResource, loAsm)
                ' Case-insensitive lookup lets "e01" find a resource stored as "E01".
                loResourceMgr.IgnoreCase = True

                ' ResourceManager.GetString returns Nothing when the id is absent from an existing
                ' resource set, so callers can receive Nothing rather than an error text.
                lcMessage = loResourceMgr.GetString(pcMsgId, loculture)

            Catch EX As Exception
                lcMessage = "[" & pcMsgId.Trim & "] - " & EX.Message
            End Try

            Return lcMessage
        End Function

        ''' <summary>
        ''' Type-based overload: the namespace and assembly both come from poRefType. For a type in
        ''' namespace "Sales.Svc", the default base name is "Sales.Svc.sales.svc_msgrsc". Unlike the
        ''' name-based overload, a missing resource set has its own message.
        ''' </summary>
        Public Shared Function R_GetMessage(ByVal poRefType As Type, ByVal pcMsgId As String, Optional ByVal poCulture As CultureInfo = Nothing, Optional ByVal pcResourceName As String = "") As String
            Dim lcMessage As String = ""

            Try
                ' This message comes back as "[Error for MsgId=...] - Parameter Reference Type
                ' cannot null".
                If poRefType Is Nothing Then
                    Throw New Exception("Parameter Reference Type cannot null")
                End If


                ' Namespace is Nothing for types declared outside any namespace; Trim then throws,
                ' and the general Catch turns that into error text.
                Dim lcNamespace As String = poRefType.Namespace.Trim()
                Dim lcResource As String = pcResourceName.Trim()
                If String.IsNullOrEmpty(pcResourceName) Then
                    lcResource = (lcNamespace.ToLower + "_msgrsc")
                End If

                Dim loculture = poCulture
                If poCulture Is Nothing Then
                    If R_Context._GetInternalContext() Is Nothing Then
                        loculture = System.Threading.Thread.CurrentThread.CurrentUICulture
                    Else
                        loculture = New CultureInfo(R_Context._GetInternalContext("CULTURE").ToString())
                    End If

                End If


                Dim loResourceMgr As New ResourceManager(lcNamespace & "." & lcResource, poRefType.Assembly)
                loResourceMgr.IgnoreCase = True

                lcMessage = loResourceMgr.GetString(pcMsgId, loculture)

            Catch os As MissingManifestResourceException
                ' Raised when no resource set with the computed base name exists in the assembly
                ' for the culture or its fallbacks.
                lcMessage = pcMsgId.Trim + " not found on resources!"
            Catch EX As Exception
                lcMessage = "[Error for MsgId=" + pcMsgId.Trim + "] - " + EX.Message
            End Try

            Return lcMessage
        End Function

        ''' <summary>
        ''' Wraps the R_GetMessage text in an R_Error carrying the same id. Because R_GetMessage
        ''' already turns its own failures into text, this Catch only handles failures outside that
        ''' call.
        ''' </summary>
        Public Shared Function R_GetError(ByVal poRefType As Type, ByVal pcMsgId As String, Optional ByVal poCulture As CultureInfo = Nothing, Optional ByVal pcResourceName As String = "") As R_Error
            Dim loReturn As R_Error

            Try
                loReturn = New R_Error(pcMsgId, R_GetMessage(poRefType, pcMsgId, poCulture, pcResourceName))
            Catch EX As Exception
                loReturn = New R_Error(pcMsgId, "[Error for MsgId=" + pcMsgId.Trim + "] - " + EX.Message)
            End Try
            Return loReturn
        End Function

        ''' <summary>
        ''' Same as R_GetError but builds an R_ErrorDetail.
        ''' </summary>
        Public Shared Function R_GetErrorDetail(ByVal poRefType As Type, ByVal pcMsgId As String, Optional ByVal poCulture As CultureInfo = Nothing, Optional ByVal pcResourceName As String = "") As R_ErrorDetail
            Dim loReturn As R_ErrorDetail

            Try
                loReturn = New R_ErrorDetail(pcMsgId, R_GetMessage(poRefType, pcMsgId, poCulture, pcResourceName))
            Catch EX As Exception
                loReturn = New R_ErrorDetail(pcMsgId, "[Error for MsgId=" + pcMsgId.Trim + "] - " + EX.Message)
            End Try

            Return loReturn
        End Function

        ''' <summary>
        ''' Sentinel for "no date". R_IsNullDate treats 1800-01-01 at midnight as empty.
        ''' </summary>
        Public Shared Function Const_NothingDate() As Date
            Return New DateTime(1800, 1, 1)
        End Function

        Public Shared Function R_IsNullDate(ByVal pdDate As Date?) As Boolean
            Dim llReturn As Boolean = False
            ' Only the exact sentinel matches: 1800-01-01 08:00 is not treated as null, and
            ' neither is any other early date.
            If pdDate.HasValue = False OrElse pdDate = Const_NothingDate() Then
                llReturn = True
            End If
            Return llReturn
        End Function

        ''' <summary>
        ''' True only for Nullable(Of X), e.g. Integer?. False for reference types such as String
        ''' and for plain value types.
        ''' </summary>
        Private Shared Function IsNullableType(myType As Type) As Boolean
            Return myType.IsGenericType AndAlso myType.GetGenericTypeDefinition() Is GetType(Nullable(Of))
        End Function

        ''' <summary>
        ''' Converts a list to a DataTable whose columns come from R_Createtable with the same
        ''' mapping, so column names line up. The mapping goes from property name (trimmed,
        ''' case-insensitive) to column name: {"CustId" -&gt; "CUST_ID"} puts CustId values into
        ''' column CUST_ID. Unmapped properties use their own names.
        ''' </summary>
        Public Shared Function R_ConvertTo(Of T)(ByVal poList As IList(Of T), Optional ByVal plAcceptChanges As Boolean = True, Optional ByVal poMapping As Dictionary(Of String, String) = Nothing) As DataTable
            Dim loTable As DataTable = R_Createtable(Of T)(poMapping)


            ' Get the properties of T

            Dim lcValue As String

            Dim loType As Type = GetType(T)
            Dim loPropertiesElement As ComponentModel.PropertyDescriptorCollection = ComponentModel.TypeDescriptor.GetProperties(loType)

            For Each loItem As T In poList
                ' Create a new row
                Dim loRow As DataRow = loTable.NewRow()

                ' Set values for each property of T
                For Each loProperty As ComponentModel.PropertyDescriptor In loPropertiesElement
                    lcValue = ""
                    If poMapping IsNot Nothing Then
                        lcValue = (From loMapping As KeyValuePair(Of String, String) In poMapping Where loMapping.Key.Trim().Equals(loProperty.Name.Trim(), StringComparison.InvariantCultureIgnoreCase) Select loMapping.Value).FirstOrDefault()
                    End If

                    ' An empty or missing mapped value falls back to the property name, matching
                    ' how R_Createtable named the column.
                    If String.IsNullOrEmpty(lcValue) Then
                        lcValue = loProperty.Name
                    End If
                    ' Handle nullables
                    If loProperty.GetValue(loItem) Is Nothing Then
                        ' Nothing, including an empty Nullable, is stored as DBNull.Value, the
                        ' DataTable's marker for a missing value.
                        loRow(lcValue) = DBNull.Value
                    Else
                        If IsNullableType(loProperty.PropertyType) Then
                            ' Converts to the underlying type because R_Createtable gave nullable
                            ' properties a column of that underlying type.
                            loRow(lcValue) = System.Convert.ChangeType(loProperty.GetValue(loItem), System.Nullable.GetUnderlyingType(loProperty.PropertyType))
                        Else
                            loRow(lcValue) = loProperty.GetValue(loItem)
                        End If

                    End If
                Next

                ' Add the row to the DataTable
                loTable.Rows.Add(loRow)
            Next

            ' AcceptChanges moves rows from Added to Unchanged, so a later GetChanges or adapter
            ' update does not treat them as new. With plAcceptChanges False the rows stay Added.
            If loTable.Rows.Count > 0 Then
                If plAcceptChanges Then
                    loTable.AcceptChanges()
                End If
            End If

            Return loTable
        End Function

        ''' <summary>
        ''' Builds an empty table named after T with one column per property from TypeDescriptor.
        ''' Names follow the same mapping rule as R_ConvertTo. Two properties mapped to one name
        ''' make Columns.Add throw a duplicate-name error.
        ''' </summary>
        Public Shared Function R_Createtable(Of T)(Optional ByVal poMapping As Dictionary(Of String, String) = Nothing) As DataTable
            ' Create a new empty DataTable
            Dim loType As Type = GetType(T)
            Dim loTable As New DataTable(loType.Name)

            ' Get the properties of T
            Dim loPropertiesElement As ComponentModel.PropertyDescriptorCollection = ComponentModel.TypeDescriptor.GetProperties(loType)

            Dim lcValue As String

            ' Add a column to the DataTable for each public property of T
            For Each loProperty As ComponentModel.PropertyDescriptor In loPropertiesElement
                lcValue = ""
                If poMapping IsNot Nothing Then
                    lcValue = (From loMapping As KeyValuePair(Of String, String) In poMapping Where loMapping.Key.Trim().Equals(loProperty.Name.Trim(), StringComparison.InvariantCultureIgnoreCase) Select loMapping.Value).FirstOrDefault()
                End If

                If String.IsNullOrEmpty(lcValue) Then
                    lcValue = loProperty.Name
                End If
                ' Handle nullables
                loTable.Columns.Add(lcValue, If(IsNullableType(loProperty.PropertyType), System.Nullable.GetUnderlyingType(loProperty.PropertyType), loProperty.PropertyType))

            Next

            Return loTable
        End Function

        ''' <summary>
        ''' Untyped copy: each item becomes a new poTargetType instance filled by
        ''' R_ConvertObjectToObject, and the results are returned in a List(Of Object).
        ''' </summary>
        Public Shared Function R_ConvertCollectionToCollection(ByVal poList As IList,
                                                                ByVal poTargetType As Type) As IList
            Dim loResult As New List(Of Object)
            For Each loPar As Object In poList
                loResult.Add(R_ConvertObjectToObject(loPar, poTargetType))
            Next
            Return loResult
        End Function
        ''' <summary>
        ''' Copies values by property name from poPar's runtime type to a new poTargetType instance,
        ''' which needs a public parameterless constructor. A source property with no same-named
        ''' target, a read-only target or an incompatible type throws inside the loop, and that
        ''' property is skipped. For example, source {Id, Name} and target {Id} copies Id only.
        ''' </summary>
        Public Shared Function R_ConvertObjectToObject(ByVal poPar As Object,
                                                           ByVal poTargetType As Type) As Object
            Dim loType As Type = poPar.GetType
            Dim loPropertiesElement As ComponentModel.PropertyDescriptorCollection = ComponentModel.TypeDescriptor.GetProperties(loType)
            Dim loTarget As Object = Activator.CreateInstance(poTargetType)

            For Each loProperty As ComponentModel.PropertyDescriptor In loPropertiesElement
                Try
                    Dim loTargetProp As PropertyInfo = loTarget.GetType.GetProperty(loProperty.Name)
                    Dim loPropValue As Object = loProperty.GetValue(poPar)
                    loTargetProp.SetValue(loTarget, loPropValue, Nothing)
                Catch ex As Exception

                End Try
            Next

            Return loTarget
        End Function

        ''' <summary>
        ''' Typed version of the collection copy; each item goes through R_ConvertObjectToObject(Of
        ''' T).
        ''' </summary>
        Public Shared Function R_ConvertCollectionToCollection(Of T)(ByVal poList As IList) As IList(Of T)
            Dim loResult As New List(Of T)
            For Each loPar As Object In poList
                loResult.Add(R_ConvertObjectToObject(Of T)(loPar))
            Next
            Return loResult
        End Function
        ''' <summary>
        ''' Same name-matching copy as the untyped overload, but creates T. The default from
        ''' GetDefault is immediately replaced by the new instance.
        ''' </summary>
        Public Shared Function R_ConvertObjectToObject(Of T)(ByVal poPar As Object) As T


            Dim loResult As T = GetDefault(Of T)()
            Dim loType As Type = poPar.GetType
            Dim loPropertiesElement As ComponentModel.PropertyDescriptorCollection = ComponentModel.TypeDescriptor.GetProperties(loType)
            loResult = Activator.CreateInstance(Of T)()
            For Each loProperty As ComponentModel.PropertyDescriptor In loPropertiesElement
                Try
                    Dim loTargetProp As PropertyInfo = loResult.GetType.GetProperty(loProperty.Name)
                    Dim loPropValue As Object = loProperty.GetValue(poPar)
                    loTargetProp.SetValue(loResult, loPropValue, Nothing)
                Catch ex As Exception

                End Try
            Next
            Return loResult
        End Function

        ''' <summary>
        ''' Source properties come from the static type F, not from each item's runtime type, so
        ''' extra properties on derived items are not copied.
        ''' </summary>
        Public Shared Function R_ConvertCollectionToCollection(Of F, T)(ByVal poList As IList(Of F)) As IList(Of T)
            Dim loResult As New List(Of T)
            For Each loPar As F In poList
                loResult.Add(R_ConvertObjectToObject(Of F, T)(loPar))
            Next
            Return loResult
        End Function
        ''' <summary>
        ''' Property list from GetType(F) is read once per call; the copying rules match the untyped
        ''' overload.
        ''' </summary>
        Public Shared Function R_ConvertObjectToObject(Of F, T)(ByVal poPar As F) As T
            Dim loResult As T = GetDefault(Of T)()
            Dim loType As Type = GetType(F)
            Dim loPropertiesElement As ComponentModel.PropertyDescriptorCollection = ComponentModel.TypeDescriptor.GetProperties(loType)
            loResult = Activator.CreateInstance(Of T)()

            For Each loProperty As ComponentModel.PropertyDescriptor In loPropertiesElement
                Try
                    Dim loTargetProp As PropertyInfo = loResult.GetType.GetProperty(loProperty.Name)
                    Dim loPropValue As Object = loProperty.GetValue(poPar)
                    loTargetProp.SetValue(loResult, loPropValue, Nothing)
                Catch ex As Exception

                End Try
            Next
            Return loResult
        End Function

        ''' <summary>
        ''' Like R_ConvertObjectToObject(Of F, T), but the target name is built with String.Format.
        ''' With "p{0}", source Name maps to target pName. Targets that don't exist and Nothing
        ''' source values are skipped, so those target properties keep their constructor defaults.
        ''' </summary>
        Public Shared Function R_MapObjectToObject(Of F, T)(ByVal poPar As F, ByVal pcTargetFormat As String) As T
            Dim loResult As T = GetDefault(Of T)()
            Dim loType As Type = GetType(F)
            Dim loPropertiesElement As ComponentModel.PropertyDescriptorCollection = ComponentModel.TypeDescriptor.GetProperties(loType)
            loResult = Activator.CreateInstance(Of T)()

            For Each loProperty As ComponentModel.PropertyDescriptor In loPropertiesElement
                Try
                    Dim loTargetProp As PropertyInfo = loResult.GetType.GetProperty(String.Format(pcTargetFormat, loProperty.Name))
                    If loTargetProp IsNot Nothing Then
                        Dim loPropValue As Object = loProperty.GetValue(poPar)
                        If loPropValue IsNot Nothing Then
                            loTargetProp.SetValue(loResult, loPropValue, Nothing)
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
            Return loResult
        End Function

        ''' <summary>
        ''' Maps each row to a new t, setting each public property whose name exactly
        ''' (case-sensitive) matches a column and whose cell is not DBNull. A Nothing table returns
        ''' Nothing; an empty table returns an empty list. Values are assigned without conversion,
        ''' so column and property types must be compatible.
        ''' </summary>
        Public Shared Function R_ConvertTo(Of t)(ByVal poTable As DataTable) As IList(Of t)
            Dim loReturn As IList(Of t) = Nothing

            If poTable IsNot Nothing Then
                Dim lcColsStr As List(Of String) = (From lcColName As DataColumn In poTable.Columns
                                                    Select lcColName.ColumnName).ToList()

                Dim loProperties As PropertyInfo() = GetType(t).GetProperties()
                ' PLINQ processes rows in parallel; AsOrdered keeps the result in row order. An
                ' exception from SetValue surfaces wrapped in an AggregateException.
                loReturn = poTable.AsEnumerable().AsParallel().AsOrdered().Select(Function(loRow As DataRow)
                                                                          Dim loItem As t = Activator.CreateInstance(Of t)()
                                                                          For Each loPro As PropertyInfo In loProperties.Where(Function(x As PropertyInfo) lcColsStr.Contains(x.Name) AndAlso loRow(x.Name) IsNot DBNull.Value)
                                                                              loPro.SetValue(loItem, loRow(loPro.Name), Nothing)
                                                                          Next
                                                                          Return loItem
                                                                      End Function).ToList()
            End If
            Return loReturn
        End Function

        ''' <summary>
        ''' Row-list overload. Columns are read from the first row's table, so all rows are expected
        ''' to share that schema. Unlike the DataTable overload, an empty list returns Nothing.
        ''' </summary>
        Public Shared Function R_ConvertTo(Of t)(ByVal poRows As IList(Of DataRow)) As IList(Of t)
            Dim loResult As IList(Of t) = Nothing
            If poRows IsNot Nothing AndAlso poRows.Count > 0 Then
                Dim lcColsStr As List(Of String) = (From lcColName As DataColumn In poRows(0).Table.Columns
                                                    Select lcColName.ColumnName).ToList()

                Dim loProperties As PropertyInfo() = GetType(t).GetProperties()
                loResult = poRows.AsParallel().AsOrdered().Select(Function(loRow As DataRow)
                                                          Dim loItem As t = Activator.CreateInstance(Of t)()
                                                          For Each loPro As PropertyInfo In loProperties.Where(Function(x As PropertyInfo) lcColsStr.Contains(x.Name) AndAlso loRow(x.Name) IsNot DBNull.Value)
                                                              loPro.SetValue(loItem, loRow(loPro.Name), Nothing)
                                                          Next
                                                          Return loItem
                                                      End Function).ToList()
            End If
            Return loResult
        End Function
        ''' <summary>
        ''' Per-row mapper with case-insensitive name matching. A failure on one column is
        ''' swallowed, and the remaining columns are still tried.
        ''' </summary>
        Private Shared Function R_CreateItem(Of t)(ByVal poRow As DataRow) As t
            Dim loReturn As t = GetDefault(Of t)()
            If poRow IsNot Nothing Then
                loReturn = Activator.CreateInstance(Of t)
                For Each loColumn As DataColumn In poRow.Table.Columns
                    Try
                        Dim loTempProperties As PropertyInfo() = loReturn.GetType().GetProperties()
                        For Each loPro As PropertyInfo In loTempProperties
                            If loPro.Name.Equals(loColumn.ColumnName, StringComparison.InvariantCultureIgnoreCase) Then
                                loPro.SetValue(loReturn, poRow(loColumn.ColumnName), Nothing)
                                ' Stops at the first matching property, so only one property
                                ' receives each column.
                                Exit For
                            End If
                        Next
                    Catch ex As Exception
                    End Try
                Next

            End If

            Return loReturn
        End Function

        ''' <summary>
        ''' Nothing converts to the default of T: a null reference for classes, a zero value for
        ''' structures.
        ''' </summary>
        Private Shared Function GetDefault(Of T)() As T
            Return Nothing
        End Function

        ''' <summary>
        ''' Appends the second array to the first: [1,2] and [3] give the new array [1,2,3]. A
        ''' Nothing first argument returns the second argument itself, not a copy.
        ''' </summary>
        Public Shared Function R_CombineArray(ByVal poByteArray1 As Byte(), ByVal poByteArray2 As Byte()) As Byte()
            If poByteArray1 Is Nothing Then
                Return poByteArray2
            End If

            Return poByteArray1.Concat(poByteArray2).ToArray()

        End Function
        ''' <summary>
        ''' Serializes the whole list with BinaryFormatter, then splits the bytes into pieces of
        ''' piChunkSize through the Slices extension. R_CombineData reverses this. A Nothing list
        ''' gives an empty result.
        ''' </summary>
        Public Shared Function R_GetChunkData(Of T)(ByVal poList As List(Of T), ByVal piChunkSize As Integer) As IList(Of Byte())
            Dim loResult As New List(Of Byte())
            If poList IsNot Nothing Then
                Dim loByteArray As Byte() = Serialize(poList)
                For Each loByte As Byte() In loByteArray.Slices(piChunkSize, False)
                    loResult.Add(loByte)
                Next

            End If
            Return loResult
        End Function

        ''' <summary>
        ''' Reassembles chunks from R_GetChunkData in enumeration order and deserializes them. The
        ''' payload must have been a List(Of T) for the cast to succeed. Any failure is collected in
        ''' loExTotal and raised by ThrowExceptionIfErrors after the Try block.
        ''' </summary>
        Public Shared Function R_CombineData(Of T)(ByVal poByte As IEnumerable(Of Byte())) As IList(Of T)
            Dim loResult As IList(Of T) = New List(Of T)()
            Dim loExTotal As New R_Exception
            Dim loByTotal As New List(Of Byte())
            Try
                For Each ByArr As Byte() In poByte
                    If ByArr IsNot Nothing Then
                        loByTotal.Add(ByArr)
                    Else
                        ' Collection stops at the first Nothing chunk; later chunks are ignored
                        ' even if present.
                        Exit For
                    End If

                Next

                ' With no chunks, the empty list created above is returned.
                If loByTotal.Count > 0 Then


                    loResult = DirectCast(Deserialize(loByTotal.SelectMany(Function(x As Byte()) x).ToArray()), List(Of T))

                End If
            Catch ex As Exception
                loExTotal.Add(ex)
            End Try

            loExTotal.ThrowExceptionIfErrors()
            Return loResult
        End Function

        ''' <summary>
        ''' Symmetric Rijndael encryption returning hex text. Both key and data are trimmed, and the
        ''' key is upper-cased, so "abc" and " ABC " encrypt alike and surrounding spaces in the
        ''' data are lost. Decrypt applies the same key normalization. Any failure becomes a generic
        ''' "Encrypt process Fail".
        ''' </summary>
        Public Shared Function Encrypt(ByVal pcData As String, ByVal pcKey As String) As String
            Dim lcString As String = ""
            Try
                ' Step 2 : Declare classes
                Dim loSymmetric As New R_Common.Encryption.Symmetric(R_Common.Encryption.Symmetric.Provider.Rijndael, True)
                Dim loKeyEncrypt As New R_Common.Encryption.Data(pcKey.Trim().ToUpper())
                Dim loDataEncrypt As R_Common.Encryption.Data = loSymmetric.Encrypt(New R_Common.Encryption.Data(pcData.Trim()), loKeyEncrypt)
                lcString = loDataEncrypt.ToHex()
                Return lcString
            Catch ex As Exception
                Throw New Exception("Encrypt process Fail")
            End Try
        End Function

        ''' <summary>
        ''' Derives a 32-byte key from pcKey and a fixed ASCII salt with Rfc2898DeriveBytes at its
        ''' default iteration count. The data is encrypted with Rijndael and returned as hex.
        ''' </summary>
        Public Shared Function EncryptPbkdf2(pcData As String, ByVal pcKey As String) As String
            Dim lcString As String = ""
            Try

                Dim lcSaltBytes As Byte() = System.Text.Encoding.ASCII.GetBytes("<PBKDF2_SALT>")
                ' The key is used untrimmed here, while DecryptPbkdf2 trims it. Round trips
                ' therefore need a key with no leading or trailing spaces.
                Dim loDeriveBytes As New Rfc2898DeriveBytes(pcKey, lcSaltBytes)
                Dim loKeyBytes As [Byte]() = loDeriveBytes.GetBytes(32)


                ' Step 2 : Declare classes
                Dim loSymmetric As New R_Common.Encryption.Symmetric(R_Common.Encryption.Symmetric.Provider.Rijndael, True)
                Dim loKeyEncrypt As New R_Common.Encryption.Data(loKeyBytes)
                Dim loDataEncrypt As R_Common.Encryption.Data = loSymmetric.Encrypt(New R_Common.Encryption.Data(pcData.Trim()), loKeyEncrypt)

                lcString = loDataEncrypt.ToHex()
                Return lcString
            Catch ex As Exception
                Throw New Exception("Encrypt process Fail")
            End Try
        End Function

        ''' <summary>
        ''' Reverses EncryptPbkdf2 with the same fixed salt and derivation, so both must stay in
        ''' step for old ciphertext to remain readable.
        ''' </summary>
        Public Shared Function DecryptPbkdf2(pcData As String, ByVal pcKey As String) As String
            Dim lcString As String = ""


            Try
                Dim lcSaltBytes As Byte() = System.Text.Encoding.ASCII.GetBytes("<PBKDF2_SALT>")
                Dim loDeriveBytes As New Rfc2898DeriveBytes(pcKey.Trim(), lcSaltBytes)
                Dim loKeyBytes As [Byte]() = loDeriveBytes.GetBytes(32)

                ' Step 2 : Declare classes
                Dim loSymmetric As New R_Common.Encryption.Symmetric(R_Common.Encryption.Symmetric.Provider.Rijndael, True)
                Dim loKeyEncrypt As New R_Common.Encryption.Data(loKeyBytes)
                Dim loDataEncrypt As New R_Common.Encryption.Data()
                ' The Hex property parses text in the form produced by ToHex in the encrypt
                ' methods.
                loDataEncrypt.Hex = pcData.Trim()

                Dim loReturn As R_Common.Encryption.Data = loSymmetric.Decrypt(loDataEncrypt, loKeyEncrypt)
                lcString = loReturn.ToString()
                Return lcString
            Catch ex As Exception
                Throw New Exception("Decrypt process Fail")
            End Try

        End Function

        ''' <summary>
        ''' Reverses Encrypt with the same trimmed, upper-cased key handling. A wrong key or
        ''' malformed hex becomes "Decrypt process Fail".
        ''' </summary>
        Public Shared Function Decrypt(ByVal pcData As String, ByVal pcKey As String) As String
            Dim lcString As String = ""
            Try
                ' Step 2 : Declare classes
                Dim loSymmetric As New R_Common.Encryption.Symmetric(R_Common.Encryption.Symmetric.Provider.Rijndael, True)
                Dim loKeyEncrypt As New R_Common.Encryption.Data(pcKey.Trim().ToUpper())
                Dim loDataEncrypt As New R_Common.Encryption.Data()
                loDataEncrypt.Hex = pcData.Trim()

                Dim loReturn As R_Common.Encryption.Data = loSymmetric.Decrypt(loDataEncrypt, loKeyEncrypt)
                lcString = loReturn.ToString()
                Return lcString
            Catch ex As Exception
                Throw New Exception("Decrypt process Fail")
            End Try

        End Function
        ''' <summary>
        ''' MD5 hash through Encryption.Hash, with a salt made from pcSaltKey plus a fixed suffix;
        ''' the result is hex text. The same suffix must be used wherever stored hashes are
        ''' compared. Errors are gathered in loEx and raised after the Try block.
        ''' </summary>
        Public Shared Function HashPassword(ByVal pcHexCode As String, ByVal pcSaltKey As String) As String
            Dim lcResult As String = String.Empty
            Dim loEx As New R_Exception
            Dim loHash As New R_Common.Encryption.Hash(R_Common.Encryption.Hash.Provider.MD5)
            Try
                'Step 2 : Declare Type
                Dim loKeyData As New R_Common.Encryption.Data(pcHexCode)

                'Step 4 : Calculate new data
                Dim loSaltKey As New R_Common.Encryption.Data(pcSaltKey + "<HASH_PEPPER>")
                Dim loData As R_Common.Encryption.Data = loHash.Calculate(loKeyData, loSaltKey)

                'Step 5 : get string
                lcResult = loData.ToHex()
            Catch ex As Exception
                loEx.Add(ex)
            End Try
            loEx.ThrowExceptionIfErrors()

            Return lcResult
        End Function

        ''' <summary>
        ''' Serializes with XmlSerializer for poObject's runtime type, loads the result into an
        ''' XmlDocument and returns its InnerXml. Every failure, including a Nothing object, returns
        ''' an empty string.
        ''' </summary>
        Public Shared Function ObjectToXML(ByVal poObject As Object) As String
            ObjectToXML = ""
            Dim loXMLStr As Xml.XmlDocument
            Dim loSerializer As XmlSerializer
            Try
                loXMLStr = New Xml.XmlDocument
                loSerializer = New XmlSerializer(poObject.GetType)

                Using loStream As MemoryStream = New MemoryStream()
                    loSerializer.Serialize(loStream, poObject)
                    ' Rewinds the stream so Load reads the XML just written instead of starting at
                    ' the end.
                    loStream.Position = 0
                    loXMLStr.Load(loStream)

                End Using

                ObjectToXML = loXMLStr.InnerXml

            Catch EX As Exception
                ObjectToXML = ""
            Finally
                loXMLStr = Nothing
                loSerializer = Nothing
            End Try

        End Function

        <Obsolete("This method is deprecated, Use XMLToObject(of T) instead")>
        Public Shared Function XMLToObject(ByVal pcString As String, ByVal poObject As Object) As Object

            XMLToObject = Nothing
            Dim loSerializer As XmlSerializer
            Try
                loSerializer = New XmlSerializer(poObject.GetType)
                XMLToObject = loSerializer.Deserialize(New StringReader(pcString))
            Catch EX As Exception
                XMLToObject = Nothing
            Finally
                loSerializer = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Typed counterpart; any deserialization failure returns the default of T instead of
        ''' throwing.
        ''' </summary>
        Public Shared Function XMLToObject(Of T)(ByVal pcString As String) As T
            Dim Result As T = Nothing
            Dim loSerializer As XmlSerializer
            Try
                loSerializer = New XmlSerializer(GetType(T))
                Result = loSerializer.Deserialize(New StringReader(pcString))
            Catch EX As Exception
                Result = Nothing
            Finally
                loSerializer = Nothing
            End Try
            XMLToObject = Result
        End Function

        ''' <summary>
        ''' Binary serialization for R_GetChunkData and other callers; the object graph must be
        ''' serializable or Serialize throws.
        ''' </summary>
        Public Shared Function Serialize(ByVal Obj As Object) As Byte()
            Dim stream As New MemoryStream
            Dim formatter As New BinaryFormatter
            formatter.Serialize(stream, Obj)
            Return stream.ToArray()
        End Function

        ''' <summary>
        ''' Inverse of Serialize; the caller casts the returned object.
        ''' </summary>
        Public Shared Function Deserialize(ByVal SerializedData As Byte()) As Object
            Dim stream As New MemoryStream(SerializedData)
            Dim formatter As New BinaryFormatter
            Return formatter.Deserialize(stream)
        End Function

        ''' <summary>
        ''' Deep copy by a BinaryFormatter round trip. The Seek back to the start is required before
        ''' deserializing from the same stream.
        ''' </summary>
        Public Shared Function Clone(ByVal poObject As Object) As Object
            Using loStream As New MemoryStream()
                Dim loBinaryFormatter As New BinaryFormatter
                loBinaryFormatter.Serialize(loStream, poObject)
                loStream.Seek(0, SeekOrigin.Begin)
                Return loBinaryFormatter.Deserialize(loStream)
            End Using
        End Function

        ''' <summary>
        ''' Replaces pcFile with pbData. Any error, including Nothing data or an unwritable path,
        ''' becomes "Convert Byte To File Fail".
        ''' </summary>
        Public Shared Sub ConvertByteToFile(ByVal pcFile As String, ByVal pbData As Byte())
            Dim loWriteData As FileStream = Nothing
            Try
                If My.Computer.FileSystem.FileExists(pcFile) Then
                    My.Computer.FileSystem.DeleteFile(pcFile)
                End If
                loWriteData = New FileStream(pcFile, FileMode.Create)
                loWriteData.Write(pbData, 0, pbData.Length)
            Catch ex As Exception
                Throw New Exception("Convert Byte To File Fail")
            Finally
                If loWriteData IsNot Nothing Then loWriteData.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Reads the whole file into one array. A VB array is declared by its upper bound, so
        ''' Length - 1 gives exactly Length bytes. An empty file gives bound -1, which is a
        ''' zero-length array.
        ''' </summary>
        Public Shared Function GetByteFromFile(ByVal pcFile As String) As Byte()
            Dim loFileInBinary As FileStream = Nothing
            Dim loBinaryReader As BinaryReader = Nothing
            Try
                loFileInBinary = New FileStream(pcFile, FileMode.Open, FileAccess.Read)
                loBinaryReader = New BinaryReader(loFileInBinary)
                Dim loResult(CInt(loFileInBinary.Length - 1)) As Byte
                loBinaryReader.Read(loResult, 0, Convert.ToInt32(loFileInBinary.Length))
                Return loResult
            Catch ex As Exception
                Throw ex
            Finally
                If loBinaryReader IsNot Nothing Then
                    loBinaryReader.Close()
                End If
                If loFileInBinary IsNot Nothing Then
                    loFileInBinary.Close()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Copies the installed printer names into an ArrayList. The return type is not declared,
        ''' so callers receive it as Object.
        ''' </summary>
        Public Shared Function R_GetInstalledPrinter()
            Dim loReturn As New ArrayList

            For Each lcPrinter As Object In System.Drawing.Printing.PrinterSettings.InstalledPrinters()
                loReturn.Add(lcPrinter)
            Next

            Return loReturn
        End Function

        ''' <summary>
        ''' True when every character after trimming has a code from 0 to 255. "café" passes because
        ''' é is 233, while any character above 255 fails. An empty or all-space string also returns
        ''' True, since 0 equals 0.
        ''' </summary>
        Public Shared Function R_IsAscii(ByVal pcText As String) As Boolean
            Dim lnCount As Integer
            Dim lnTotal As Integer

            lnCount = (From lcStr As Char In pcText.Trim()
                       Where AscW(lcStr) >= 0 AndAlso AscW(lcStr) <= 255).Count()

            lnTotal = pcText.Trim().Count()

            Return lnCount = lnTotal
        End Function
    End Class
End Namespace
