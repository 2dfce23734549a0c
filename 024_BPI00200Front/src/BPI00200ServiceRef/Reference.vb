Imports System.Runtime.Serialization

Namespace BPI00200ServiceRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPI00200DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPI00200Back"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BPI00200DTO
        Inherits BPI00200Front.BPI00200ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Every member of this contract is marked required, so deserializing data that lacks any
        ''' one of them fails.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CAPPROVER_NAME() As String
            Get
                Return Me._CAPPROVER_NAMEField
            End Get
            Set
                Me._CAPPROVER_NAMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Starts as Nothing until a caller sets it or the serializer fills it. Because the
        ''' DataMember attribute sits on the property, the data contract serializer reads and writes
        ''' through the getter and setter, not through this field directly.
        ''' </summary>
        Private _CAPPROVER_NAMEField As String
        
        ''' <summary>
        ''' With no Name given, the wire member name is the property name, leading underscore
        ''' included. The service's contract must use "_CCOMPANY_ID" exactly, or a required-member
        ''' error follows on deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                ' The setter stores any string, Nothing included. IsRequired only demands that the
                ' element be present, so a Nothing value is still written and read back as a nil
                ' element.
                Me._CCOMPANY_IDField = value
            End Set
        End Property
        
        Private _CCOMPANY_IDField As String
        
        ''' <summary>
        ''' No Order is set on any member, so the serializer writes them in ordinal name order:
        ''' _CAPPROVER_NAME, _CCOMPANY_ID, _CCREATE_BY_NAME and so on down to _CUSER_ID. The
        ''' declaration order here matches that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CCREATE_BY_NAME() As String
            Get
                Return Me._CCREATE_BY_NAMEField
            End Get
            Set
                Me._CCREATE_BY_NAMEField = value
            End Set
        End Property
        
        Private _CCREATE_BY_NAMEField As String
        
        ''' <summary>
        ''' The filter field and its value travel as two separate free-form strings. Nothing in this
        ''' class checks that they agree or that either is set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CFILTER_BY() As String
            Get
                Return Me._CFILTER_BYField
            End Get
            Set
                Me._CFILTER_BYField = value
            End Set
        End Property
        
        Private _CFILTER_BYField As String
        
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CFILTER_VALUE() As String
            Get
                Return Me._CFILTER_VALUEField
            End Get
            Set
                Me._CFILTER_VALUEField = value
            End Set
        End Property
        
        Private _CFILTER_VALUEField As String
        
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set
                Me._CLANG_IDField = value
            End Set
        End Property
        
        Private _CLANG_IDField As String
        
        ''' <summary>
        ''' The lookup sends this value as the property to list tenants for.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                Me._CPROPERTY_IDField = value
            End Set
        End Property
        
        Private _CPROPERTY_IDField As String
        
        ''' <summary>
        ''' The reference date is carried as a String, not a Date, so no date parsing or culture
        ''' conversion happens here. Formatting the text is left to whoever sets or reads it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CREFERENCE_DATE() As String
            Get
                Return Me._CREFERENCE_DATEField
            End Get
            Set
                Me._CREFERENCE_DATEField = value
            End Set
        End Property
        
        Private _CREFERENCE_DATEField As String
        
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CREFERENCE_NO() As String
            Get
                Return Me._CREFERENCE_NOField
            End Get
            Set
                Me._CREFERENCE_NOField = value
            End Set
        End Property
        
        Private _CREFERENCE_NOField As String
        
        ''' <summary>
        ''' The grid column binds to this property by its exact name, so a rename here must be
        ''' matched in the column's FieldName.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CTENANT_ID() As String
            Get
                Return Me._CTENANT_IDField
            End Get
            Set
                Me._CTENANT_IDField = value
            End Set
        End Property
        
        Private _CTENANT_IDField As String
        
        ''' <summary>
        ''' Bound by name to the second grid column, like the tenant ID.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CTENANT_NAME() As String
            Get
                Return Me._CTENANT_NAMEField
            End Get
            Set
                Me._CTENANT_NAMEField = value
            End Set
        End Property
        
        Private _CTENANT_NAMEField As String
        
        ''' <summary>
        ''' The transaction name and status are plain strings with no enumeration behind them, so
        ''' any value the service sends is accepted as it stands.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CTRANSACTION_NAME() As String
            Get
                Return Me._CTRANSACTION_NAMEField
            End Get
            Set
                Me._CTRANSACTION_NAMEField = value
            End Set
        End Property
        
        Private _CTRANSACTION_NAMEField As String
        
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CTRANSACTION_STATUS() As String
            Get
                Return Me._CTRANSACTION_STATUSField
            End Get
            Set
                Me._CTRANSACTION_STATUSField = value
            End Set
        End Property
        
        Private _CTRANSACTION_STATUSField As String
        
        ''' <summary>
        ''' _CUSER_ID sorts last in ordinal order, so it is the final member written for this
        ''' contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute([IsRequired]:=true)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                Me._CUSER_IDField = value
            End Set
        End Property
        
        Private _CUSER_IDField As String
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the operation's outputs, and index 0 is the return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The generated proxy passes the operation's outputs together with the base completion
        ''' state. The base class keeps the exception, cancellation flag and user state that
        ''' RaiseExceptionIfNecessary later checks.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the array reference is stored, so Result reads whatever element 0 holds at the
            ' time it is called.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result is the only way this class exposes the returned record. A completion
        ''' handler should check Error or Cancelled first, or be ready for the exception Result
        ''' throws.
        ''' </summary>
        Public ReadOnly Property Result() As BPI00200Front.BPI00200ServiceRef.BPI00200DTO
            Get
                ' Throws if the async call failed or was cancelled, so Result never returns a
                ' value from a call that did not complete.
                Me.RaiseExceptionIfNecessary
                ' The cast gives Nothing when the service returned no record.
                Return CType(Me.results(0),BPI00200Front.BPI00200ServiceRef.BPI00200DTO)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the record operation's array: the save reply's return value sits at index
        ''' 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The save completion is built the same way as the record completion, so a handler can
        ''' treat both results alike.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The save operation returns a full BPI00200DTO rather than a status flag, so callers take
        ''' any service-side changes to the record from this value.
        ''' </summary>
        Public ReadOnly Property Result() As BPI00200Front.BPI00200ServiceRef.BPI00200DTO
            Get
                ' Same check as in the record result, applied to the save operation.
                Me.RaiseExceptionIfNecessary
                ' If index 0 holds Nothing, the cast returns Nothing, and callers must check for
                ' it before using the record's members.
                Return CType(Me.results(0),BPI00200Front.BPI00200ServiceRef.BPI00200DTO)
            End Get
        End Property
    End Class
End Namespace

Namespace BPI00200ServiceRef
    
    <System.Runtime.Serialization.KnownTypeAttribute(GetType(BPI00200Front.BPI00200ServiceRef.BPI00200DTO)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute()>  _
    Partial Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Kept out of binary serialization, since the class is marked Serializable and this field
        ''' only serves the data contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Stores any members in the incoming data that this contract does not declare, so they are
        ''' sent back unchanged when the object is serialized again.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns Nothing for an object built in code rather than deserialized, and in
                ' that case no extra members are written back out.
                Return Me.extensionDataField
            End Get
            Set
                ' The serializer sets this during deserialization. Replacing or clearing it drops
                ' any unknown members kept from the last message, so they would not be sent back
                ' to the service.
                Me.extensionDataField = value
            End Set
        End Property
    End Class
End Namespace
