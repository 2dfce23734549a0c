' Defines the client-side data contracts and async completion arguments used to exchange records
' with the BPM00200 service. R_DTOBase holds ExtensionData, so elements the client does not
' recognise are kept on read and sent back on the next write. BPM00200DTO inherits that store and
' adds tenant and property strings, a byte array, and a list of BPM00200StreamDTO rows.
' BPM00200StreamDTO is a separate contract that implements IExtensibleDataObject itself. The two
' CompletedEventArgs classes carry a BPM00200DTO back from an asynchronous call and raise any
' error or cancellation only when Result is read.
Option Strict On
Option Explicit On


Namespace BPM00200ServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(BPM00200Front.BPM00200ServiceRef.BPM00200DTO))>  _
    Partial Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' R_DTOBase is the shared parent, and its KnownType entry lets the data contract
        ''' serializer accept a BPM00200DTO wherever an R_DTOBase is declared. NonSerialized keeps
        ''' this holder out of the formatter serialization that the Serializable attribute enables.
        ''' The data contract serializer reaches it through the ExtensionData property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' On read, the serializer puts elements it cannot map to a data member here, and on write
        ''' it emits them again, so a DTO that is received and re-sent keeps fields from a newer
        ''' contract. Replacing or clearing this object drops them.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns the object the serializer filled, which is Nothing on an instance
                ' created in code.
                Return Me.extensionDataField
            End Get
            Set
                ' No check is made, so assigning Nothing discards any preserved unknown elements.
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPM00200DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPM00200Back"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BPM00200DTO
        Inherits BPM00200Front.BPM00200ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Each field backs one data member below and stays Nothing until it is set or filled by
        ''' deserialization.
        ''' </summary>
        Private _CBUILDING_NAMEField As String
        
        Private _CCOMPANY_IDField As String
        
        Private _CDOCUMENT_TYPEField As String
        
        Private _CEMAIL_ADDRESSField As String
        
        Private _CID_NOField As String
        
        Private _CLANG_IDField As String
        
        Private _CNPWP_NOField As String
        
        Private _CPHONE_NO1Field As String
        
        Private _CPHONE_NO2Field As String
        
        Private _CPROPERTY_IDField As String
        
        Private _CPROPERTY_NAMEField As String
        
        Private _CTENANT_ADDRESSField As String
        
        Private _CTENANT_IDField As String
        
        Private _CTENANT_NAMEField As String
        
        Private _CUSER_IDField As String
        
        ''' <summary>
        ''' Holds raw bytes rather than text; the data contract serializer writes a byte array as
        ''' base64 in XML.
        ''' </summary>
        Private _OFILE_NAMEField As Byte()
        
        ''' <summary>
        ''' Holds the nested rows; the setter stores the caller's list reference itself rather than
        ''' a copy.
        ''' </summary>
        Private _OTENANT_PROPERTY_LISTField As System.Collections.Generic.List(Of BPM00200Front.BPM00200ServiceRef.BPM00200StreamDTO)
        
        ''' <summary>
        ''' IsRequired makes deserialization throw when an incoming message lacks this element. With
        ''' no Order given, members go on the wire in alphabetical order with base-class members
        ''' first, so renaming a property changes both its wire name and its position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CBUILDING_NAME() As String
            Get
                ' Returns the stored reference as is, with no default substituted, so callers must
                ' handle Nothing.
                Return Me._CBUILDING_NAMEField
            End Get
            Set
                ' ReferenceEquals compares references, not text. The same instance, or Nothing
                ' over Nothing, skips the store, while an equal string in a different instance is
                ' stored; either way the field ends up holding an equal value.
                If (Object.ReferenceEquals(Me._CBUILDING_NAMEField, value) <> true) Then
                    Me._CBUILDING_NAMEField = value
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
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDOCUMENT_TYPE() As String
            Get
                Return Me._CDOCUMENT_TYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CDOCUMENT_TYPEField, value) <> true) Then
                    Me._CDOCUMENT_TYPEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_ADDRESS() As String
            Get
                Return Me._CEMAIL_ADDRESSField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CEMAIL_ADDRESSField, value) <> true) Then
                    Me._CEMAIL_ADDRESSField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CID_NO() As String
            Get
                Return Me._CID_NOField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CID_NOField, value) <> true) Then
                    Me._CID_NOField = value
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
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CNPWP_NO() As String
            Get
                Return Me._CNPWP_NOField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CNPWP_NOField, value) <> true) Then
                    Me._CNPWP_NOField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPHONE_NO1() As String
            Get
                Return Me._CPHONE_NO1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me._CPHONE_NO1Field, value) <> true) Then
                    Me._CPHONE_NO1Field = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPHONE_NO2() As String
            Get
                Return Me._CPHONE_NO2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me._CPHONE_NO2Field, value) <> true) Then
                    Me._CPHONE_NO2Field = value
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
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_NAME() As String
            Get
                Return Me._CPROPERTY_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CPROPERTY_NAMEField, value) <> true) Then
                    Me._CPROPERTY_NAMEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_ADDRESS() As String
            Get
                Return Me._CTENANT_ADDRESSField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CTENANT_ADDRESSField, value) <> true) Then
                    Me._CTENANT_ADDRESSField = value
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
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_NAME() As String
            Get
                Return Me._CTENANT_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CTENANT_NAMEField, value) <> true) Then
                    Me._CTENANT_NAMEField = value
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
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Because the setter keeps the caller's array instance, later writes into that array show
        ''' through this property and travel with the next serialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _OFILE_NAME() As Byte()
            Get
                Return Me._OFILE_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._OFILE_NAMEField, value) <> true) Then
                    Me._OFILE_NAMEField = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting Nothing is accepted; the serializer still writes the element, marked nil, so the
        ''' required check on the receiving side is met, whereas an empty list is written as an
        ''' element with no children.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _OTENANT_PROPERTY_LIST() As System.Collections.Generic.List(Of BPM00200Front.BPM00200ServiceRef.BPM00200StreamDTO)
            Get
                ' Returns the stored list itself, so a caller adding or removing rows changes this
                ' DTO directly.
                Return Me._OTENANT_PROPERTY_LISTField
            End Get
            Set
                If (Object.ReferenceEquals(Me._OTENANT_PROPERTY_LISTField, value) <> true) Then
                    Me._OTENANT_PROPERTY_LISTField = value
                End If
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPM00200StreamDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPM00200Common"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BPM00200StreamDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' BPM00200StreamDTO does not derive from R_DTOBase, so it keeps its own store of unknown
        ''' elements, and each row in a BPM00200DTO list round-trips its extra elements on its own.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Many of these fields share names with BPM00200DTO members, but the two types are
        ''' separate contracts in different namespaces, and nothing here copies values between them.
        ''' </summary>
        Private _CAGGREEMENT_NOField As String
        
        Private _CAGGREEMENT_STATUSField As String
        
        Private _CBUILDING_NAMEField As String
        
        Private _CCODEField As String
        
        Private _CDOCUMENT_TYPEField As String
        
        Private _CEMAIL_ADDRESSField As String
        
        Private _CFLOOR_NAMEField As String
        
        Private _CID_NOField As String
        
        Private _CLEASE_STATUSField As String
        
        Private _CNAMEField As String
        
        Private _CNPWP_NOField As String
        
        Private _CPHONE_NO1Field As String
        
        Private _CPHONE_NO2Field As String
        
        Private _CPROPERTY_IDField As String
        
        Private _CPROPERTY_NAMEField As String
        
        ''' <summary>
        ''' The only value-type field; it starts at 0 rather than Nothing, so an unset sequence
        ''' number cannot be told apart from a real 0.
        ''' </summary>
        Private _CSEQ_NOField As Integer
        
        Private _CSTRATA_STATUSField As String
        
        Private _CTENANT_ADDRESSField As String
        
        Private _CTENANT_IDField As String
        
        Private _CTENANT_NAMEField As String
        
        Private _CUNIT_IDField As String
        
        Private _CUNIT_NAMEField As String
        
        Private _CUNIT_TYPEField As String
        
        Private _CUNIT_TYPE_NAMEField As String
        
        Private _OFILE_NAMEField As Byte()
        
        ''' <summary>
        ''' The same round-trip store as in R_DTOBase, declared again because this class has no base
        ''' that provides it.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The contract Name and Namespace on this class and each member name must match the other
        ''' end for values to bind. A renamed member would no longer match: its incoming element
        ''' would go to ExtensionData, and because the member is required, its absence would fail
        ''' deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAGGREEMENT_NO() As String
            Get
                Return Me._CAGGREEMENT_NOField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CAGGREEMENT_NOField, value) <> true) Then
                    Me._CAGGREEMENT_NOField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAGGREEMENT_STATUS() As String
            Get
                Return Me._CAGGREEMENT_STATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CAGGREEMENT_STATUSField, value) <> true) Then
                    Me._CAGGREEMENT_STATUSField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CBUILDING_NAME() As String
            Get
                Return Me._CBUILDING_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CBUILDING_NAMEField, value) <> true) Then
                    Me._CBUILDING_NAMEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCODE() As String
            Get
                Return Me._CCODEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CCODEField, value) <> true) Then
                    Me._CCODEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDOCUMENT_TYPE() As String
            Get
                Return Me._CDOCUMENT_TYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CDOCUMENT_TYPEField, value) <> true) Then
                    Me._CDOCUMENT_TYPEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_ADDRESS() As String
            Get
                Return Me._CEMAIL_ADDRESSField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CEMAIL_ADDRESSField, value) <> true) Then
                    Me._CEMAIL_ADDRESSField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CFLOOR_NAME() As String
            Get
                Return Me._CFLOOR_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CFLOOR_NAMEField, value) <> true) Then
                    Me._CFLOOR_NAMEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CID_NO() As String
            Get
                Return Me._CID_NOField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CID_NOField, value) <> true) Then
                    Me._CID_NOField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLEASE_STATUS() As String
            Get
                Return Me._CLEASE_STATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CLEASE_STATUSField, value) <> true) Then
                    Me._CLEASE_STATUSField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CNAME() As String
            Get
                Return Me._CNAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CNAMEField, value) <> true) Then
                    Me._CNAMEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CNPWP_NO() As String
            Get
                Return Me._CNPWP_NOField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CNPWP_NOField, value) <> true) Then
                    Me._CNPWP_NOField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPHONE_NO1() As String
            Get
                Return Me._CPHONE_NO1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me._CPHONE_NO1Field, value) <> true) Then
                    Me._CPHONE_NO1Field = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPHONE_NO2() As String
            Get
                Return Me._CPHONE_NO2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me._CPHONE_NO2Field, value) <> true) Then
                    Me._CPHONE_NO2Field = value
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
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_NAME() As String
            Get
                Return Me._CPROPERTY_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CPROPERTY_NAMEField, value) <> true) Then
                    Me._CPROPERTY_NAMEField = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order is alphabetical by name, so _CSEQ_NO sits between _CPROPERTY_NAME and
        ''' _CSTRATA_STATUS on the wire, whatever its position in the class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSEQ_NO() As Integer
            Get
                Return Me._CSEQ_NOField
            End Get
            Set
                ' Each Integer is boxed into its own object for ReferenceEquals, so the comparison
                ' is False even for equal numbers and every set stores the value; setting 3 over 3
                ' still assigns.
                If (Object.ReferenceEquals(Me._CSEQ_NOField, value) <> true) Then
                    Me._CSEQ_NOField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSTRATA_STATUS() As String
            Get
                Return Me._CSTRATA_STATUSField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CSTRATA_STATUSField, value) <> true) Then
                    Me._CSTRATA_STATUSField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_ADDRESS() As String
            Get
                Return Me._CTENANT_ADDRESSField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CTENANT_ADDRESSField, value) <> true) Then
                    Me._CTENANT_ADDRESSField = value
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
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_NAME() As String
            Get
                Return Me._CTENANT_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CTENANT_NAMEField, value) <> true) Then
                    Me._CTENANT_NAMEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUNIT_ID() As String
            Get
                Return Me._CUNIT_IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CUNIT_IDField, value) <> true) Then
                    Me._CUNIT_IDField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUNIT_NAME() As String
            Get
                Return Me._CUNIT_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CUNIT_NAMEField, value) <> true) Then
                    Me._CUNIT_NAMEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUNIT_TYPE() As String
            Get
                Return Me._CUNIT_TYPEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CUNIT_TYPEField, value) <> true) Then
                    Me._CUNIT_TYPEField = value
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUNIT_TYPE_NAME() As String
            Get
                Return Me._CUNIT_TYPE_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._CUNIT_TYPE_NAMEField, value) <> true) Then
                    Me._CUNIT_TYPE_NAMEField = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The row-level byte array has the same base64 wire form, and the same by-reference
        ''' storage, as the one on BPM00200DTO.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _OFILE_NAME() As Byte()
            Get
                Return Me._OFILE_NAMEField
            End Get
            Set
                If (Object.ReferenceEquals(Me._OFILE_NAMEField, value) <> true) Then
                    Me._OFILE_NAMEField = value
                End If
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the operation's outputs in order; Result reads only index 0, so the array needs at
        ''' least one element.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the error, the cancel flag and the user state to AsyncCompletedEventArgs, which
        ''' exposes them as Error, Cancelled and UserState; the results array is stored as given.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As BPM00200Front.BPM00200ServiceRef.BPM00200DTO
            Get
                ' When Error is set, this throws a TargetInvocationException wrapping it;
                ' otherwise, when Cancelled is True, it throws InvalidOperationException. A failed
                ' or cancelled call therefore never reaches the cast below, and a handler that
                ' wants no exception should check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On forbids implicit narrowing from Object, hence CType. A Nothing
                ' in results(0) comes back as Nothing, and an object of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0),BPM00200Front.BPM00200ServiceRef.BPM00200DTO)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same shape as the get-record arguments, and it also yields a full BPM00200DTO, so the
        ''' save completion hands back a record rather than a flag.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState come from the base class exactly as in the get-record
            ' arguments.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As BPM00200Front.BPM00200ServiceRef.BPM00200DTO
            Get
                ' Reading Result on a failed or cancelled save throws here, with the same two
                ' exception types as the get-record Result.
                Me.RaiseExceptionIfNecessary
                ' Casts the first output to BPM00200DTO under the same rules as the get-record
                ' Result: Nothing passes through, and any other type throws.
                Return CType(Me.results(0),BPM00200Front.BPM00200ServiceRef.BPM00200DTO)
            End Get
        End Property
    End Class
End Namespace
