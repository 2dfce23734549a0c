' Defines the data contracts and completion-result wrappers a client uses to exchange lookup
' requests and results with a WCF service. The three DTO classes each keep their values in private
' backing fields. Their setters raise PropertyChanged only when the incoming value differs from
' the stored one. Each DTO also keeps any XML members it does not recognise in ExtensionData, so
' those members survive a read, modify and send-back round trip. The two CompletedEventArgs
' classes take the results array from an event-based asynchronous call and expose its first
' element as a raw Message, but only after checking for an error or a cancellation.
Namespace BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef

    ''' <summary>
    ''' Request parameters sent to the service. The DataContract Name and Namespace, not the VB
    ''' class name, decide the XML element names, so renaming the class leaves the wire format
    ''' unchanged, while editing Name or Namespace stops it matching the service's contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ParameterDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BIMASAKTI_LookUpBack"),  _
     System.SerializableAttribute()>  _
    Public Class ParameterDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The NonSerialized marker affects only the binary path opened by SerializableAttribute.
        ''' The data contract serializer reaches this field through the IExtensibleDataObject
        ''' property below instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Every backing field starts as Nothing (or False for the Boolean) until a setter or the
        ''' deserializer assigns it.
        ''' </summary>
        Private _CCODEField As String

        Private _CCOMPANY_IDField As String

        Private _CLANG_IDField As String

        Private _CLOOKUPSENDERFLAGField As String

        Private _CPROPERTY_IDField As String

        Private _CTENANT_IDField As String

        Private _CTRANSACTION_CODEField As String

        Private _CUSER_IDField As String

        ''' <summary>
        ''' Because the matching member is required, this value is always written on serialization,
        ''' and it is sent as False if no caller ever set it.
        ''' </summary>
        Private _LWITH_CHILDField As Boolean

        ''' <summary>
        ''' Browsable(False) hides this from designers and property grids. The serializer still
        ''' reads and writes unknown members through it.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' DataMember has no Name here, so the wire member name is the property name including its
        ''' leading underscore. IsRequired makes deserialization fail if an incoming message omits
        ''' this member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCODE() As String
            Get
                Return Me._CCODEField
            End Get
            Set
                ' ReferenceEquals compares string instances, not text. If the field holds one "A"
                ' and a different "A" instance built at run time is assigned, the value is stored
                ' and the event is raised. Assigning the same instance, or Nothing over Nothing,
                ' does neither.
                If (Object.ReferenceEquals(Me._CCODEField, value) <> true) Then
                    Me._CCODEField = value
                    Me.RaisePropertyChanged("_CCODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CCOMPANY_IDField, value) <> true) Then
                    Me._CCOMPANY_IDField = value
                    Me.RaisePropertyChanged("_CCOMPANY_ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CLANG_IDField, value) <> true) Then
                    Me._CLANG_IDField = value
                    Me.RaisePropertyChanged("_CLANG_ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLOOKUPSENDERFLAG() As String
            Get
                Return Me._CLOOKUPSENDERFLAGField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CLOOKUPSENDERFLAGField, value) <> true) Then
                    Me._CLOOKUPSENDERFLAGField = value
                    Me.RaisePropertyChanged("_CLOOKUPSENDERFLAG")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CPROPERTY_IDField, value) <> true) Then
                    Me._CPROPERTY_IDField = value
                    Me.RaisePropertyChanged("_CPROPERTY_ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_ID() As String
            Get
                Return Me._CTENANT_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CTENANT_IDField, value) <> true) Then
                    Me._CTENANT_IDField = value
                    Me.RaisePropertyChanged("_CTENANT_ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTRANSACTION_CODE() As String
            Get
                Return Me._CTRANSACTION_CODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CTRANSACTION_CODEField, value) <> true) Then
                    Me._CTRANSACTION_CODEField = value
                    Me.RaisePropertyChanged("_CTRANSACTION_CODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CUSER_IDField, value) <> true) Then
                    Me._CUSER_IDField = value
                    Me.RaisePropertyChanged("_CUSER_ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LWITH_CHILD() As Boolean
            Get
                Return Me._LWITH_CHILDField
            End Get
            Set
                ' Value types are compared with Equals, so assigning True twice in a row raises
                ' the event only on the first assignment.
                If (Me._LWITH_CHILDField.Equals(value) <> true) Then
                    Me._LWITH_CHILDField = value
                    Me.RaisePropertyChanged("_LWITH_CHILD")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Handlers run synchronously on the thread that calls the setter. During deserialization
        ''' the setters run on a fresh object with no handlers attached, so no listener sees those
        ''' events.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Property names are passed as string literals, so renaming a property also requires
        ''' updating the literal in its setter, or listeners will receive the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' One row for a combo box: a code held in string, integer, boolean and decimal forms, plus a
    ''' description. All five members are required on the wire, so the unused typed codes still
    ''' travel with their default values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="cmbBoxDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BIMASAKTI_LookUpBack"),  _
     System.SerializableAttribute()>  _
    Public Class cmbBoxDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Private _CCODEField As String

        Private _CDESCField As String

        ''' <summary>
        ''' An Integer defaults to 0 and is sent as 0 when the row carries only another form of the
        ''' code.
        ''' </summary>
        Private _ICODEField As Integer

        Private _LCODEField As Boolean

        ''' <summary>
        ''' A Decimal defaults to 0 and, like the integer code, is always serialized because it is
        ''' required.
        ''' </summary>
        Private _NCODEField As Decimal

        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wire name as the request class's _CCODE, but each data contract has its own
        ''' namespace-qualified type, so the two members do not clash.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCODE() As String
            Get
                Return Me._CCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CCODEField, value) <> true) Then
                    Me._CCODEField = value
                    Me.RaisePropertyChanged("_CCODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDESC() As String
            Get
                Return Me._CDESCField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CDESCField, value) <> true) Then
                    Me._CDESCField = value
                    Me.RaisePropertyChanged("_CDESC")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ICODE() As Integer
            Get
                Return Me._ICODEField
            End Get
            Set
                If (Me._ICODEField.Equals(value) <> true) Then
                    Me._ICODEField = value
                    Me.RaisePropertyChanged("_ICODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LCODE() As Boolean
            Get
                Return Me._LCODEField
            End Get
            Set
                If (Me._LCODEField.Equals(value) <> true) Then
                    Me._LCODEField = value
                    Me.RaisePropertyChanged("_LCODE")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _NCODE() As Decimal
            Get
                Return Me._NCODEField
            End Get
            Set
                ' Decimal.Equals compares numeric value, not scale. Setting 1.0D and then 1.00D
                ' counts as no change, so the field keeps 1.0D and no event is raised.
                If (Me._NCODEField.Equals(value) <> true) Then
                    Me._NCODEField = value
                    Me.RaisePropertyChanged("_NCODE")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' A narrower request carrying only language, property and tenant identifiers. It uses the same
    ''' change-notification and extension-data pattern as the other DTOs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="LookUpUnitDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BIMASAKTI_LookUpBack"),  _
     System.SerializableAttribute()>  _
    Public Class LookUpUnitDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Private _CLANG_IDField As String

        Private _CPROPERTY_IDField As String

        Private _CTENANT_IDField As String

        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Required like every member here, so a reply or request missing any of the three
        ''' identifiers fails to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CLANG_IDField, value) <> true) Then
                    Me._CLANG_IDField = value
                    Me.RaisePropertyChanged("_CLANG_ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CPROPERTY_IDField, value) <> true) Then
                    Me._CPROPERTY_IDField = value
                    Me.RaisePropertyChanged("_CPROPERTY_ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_ID() As String
            Get
                Return Me._CTENANT_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CTENANT_IDField, value) <> true) Then
                    Me._CTENANT_IDField = value
                    Me.RaisePropertyChanged("_CTENANT_ID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Completion data for the asynchronous geography-information call. Its payload is an untyped
    ''' Message rather than a DTO, so the caller has to read the body itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class RFT_GET_GSB_GEOGRAPHY_INFOCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the operation's outputs in order. Only the first element is read, as the Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The base class stores the exception, the cancelled flag and the userState. The userState
        ''' lets a handler match this completion to the call that started it.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error if
                ' one was stored, or an InvalidOperationException if the call was cancelled.
                ' Result is therefore readable only after a successful completion.
                Me.RaiseExceptionIfNecessary
                ' A Message body can be consumed only once. Reading Result repeatedly returns the
                ' same object, not a fresh body.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion data for the lookup-unit call, identical in shape to the geography class. Keeping
    ''' a separate type gives each operation's completed event its own strongly typed argument.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getLookUpUnitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Performs the same error and cancellation check as the geography result, before
                ' any cast is attempted.
                Me.RaiseExceptionIfNecessary
                ' The cast assumes element zero is a Message. A handler that expects typed rows
                ' must deserialize them from this message's body.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
