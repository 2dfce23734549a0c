' Defines the data contracts and asynchronous completion arguments used to exchange GST01100
' records with the back-end WCF service. R_DTOBase keeps unrecognised XML elements through a round
' trip by way of its extension data, and GST01100DTO extends it with approval, company, language,
' login and audit fields, each marked required on the wire. Each completion-argument class stores
' the result array handed to its constructor and exposes element 0 as a typed value, but only
' after rethrowing any error or cancellation recorded by its base class. Five operations yield a
' GST01100DTO; Validation yields an Integer.
Option Strict On
Option Explicit On


Namespace GST01100ServiceRef
    
    ''' <summary>
    ''' Root contract in the R_BackEnd namespace; the KnownType entry lets the serializer accept a
    ''' GST01100DTO wherever an R_DTOBase is declared, so a base-typed parameter or member can carry
    ''' the derived record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GST01100DTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the extension bag out of formatter serialization enabled by
        ''' Serializable; the data contract serializer reaches it through IExtensibleDataObject
        ''' instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds elements the sender included that this contract does not declare; sending the same
        ''' object back re-emits them, so fields from a wider service schema survive a
        ''' read-modify-save cycle through this client.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The contract name and namespace must match the service side exactly; if either differs,
    ''' incoming elements are not mapped onto this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GST01100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GST01100Back")>  _
    Public Class GST01100DTO
        Inherits GST01100Front.GST01100ServiceRef.R_DTOBase
        
        Private _cApprovalCodeField As String
        
        Private _cApprovalDescField As String
        
        Private _cApprovalUserField As String
        
        Private _cCompanyIdField As String
        
        Private _cCreateByField As String
        
        ''' <summary>
        ''' Stored as a String alongside the Date-typed _dCreateDateField; both travel independently
        ''' and nothing here keeps them consistent, and the same holds for the two update-date
        ''' fields.
        ''' </summary>
        Private _cCreateDateField As String
        
        Private _cLangIdField As String
        
        Private _cLoginIdField As String
        
        Private _cUpdateByField As String
        
        Private _cUpdateDateField As String
        
        Private _dCreateDateField As Date
        
        Private _dUpdateDateField As Date
        
        ''' <summary>
        ''' IsRequired makes deserialization throw when the element is absent from a received
        ''' message; a Nothing string is still written as a nil element, which satisfies the
        ''' requirement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cApprovalCode() As String
            Get
                Return Me._cApprovalCodeField
            End Get
            Set
                Me._cApprovalCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cApprovalDesc() As String
            Get
                Return Me._cApprovalDescField
            End Get
            Set
                Me._cApprovalDescField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cApprovalUser() As String
            Get
                Return Me._cApprovalUserField
            End Get
            Set
                Me._cApprovalUserField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCompanyId() As String
            Get
                Return Me._cCompanyIdField
            End Get
            Set
                Me._cCompanyIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCreateBy() As String
            Get
                Return Me._cCreateByField
            End Get
            Set
                Me._cCreateByField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCreateDate() As String
            Get
                Return Me._cCreateDateField
            End Get
            Set
                Me._cCreateDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cLangId() As String
            Get
                Return Me._cLangIdField
            End Get
            Set
                Me._cLangIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cLoginId() As String
            Get
                Return Me._cLoginIdField
            End Get
            Set
                Me._cLoginIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cUpdateBy() As String
            Get
                Return Me._cUpdateByField
            End Get
            Set
                Me._cUpdateByField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cUpdateDate() As String
            Get
                Return Me._cUpdateDateField
            End Get
            Set
                Me._cUpdateDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date is a value type, so an unset value is sent as 1 January 0001 rather than omitted,
        ''' and a receiver cannot tell it apart from a date that was actually assigned.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dCreateDate() As Date
            Get
                Return Me._dCreateDateField
            End Get
            Set
                Me._dCreateDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dUpdateDate() As Date
            Get
                Return Me._dUpdateDateField
            End Get
            Set
                Me._dUpdateDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of an asynchronous GetRecord call: the error, the cancellation flag and the caller's
    ''' user state go to the base class, while the return values stay in the results array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values in operation order; only index 0 is ever read, so the array needs at least
        ''' one element whenever Result is read after a successful call.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference rather than a copy, so later changes to that
            ' array show through Result.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GST01100Front.GST01100ServiceRef.GST01100DTO
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed, so Result never hands
                ' back data from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' CType on an element holding another type throws InvalidCastException; a Nothing
                ' element simply returns Nothing.
                Return CType(Me.results(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern for the Save operation; Result is the GST01100DTO returned by the service,
    ''' which can differ from the one that was sent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GST01100Front.GST01100ServiceRef.GST01100DTO
            Get
                ' Check error and cancellation before touching results, which may be empty or
                ' Nothing when the call did not complete.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetApprovalDescription, again exposing a whole GST01100DTO rather
    ''' than just a description string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetApprovalDescriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GST01100Front.GST01100ServiceRef.GST01100DTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckApprovalUser; the outcome of the check arrives inside the
    ''' returned GST01100DTO, not as a Boolean.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CheckApprovalUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GST01100Front.GST01100ServiceRef.GST01100DTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckUserRight, read the same way as the other DTO-returning
    ''' operations.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CheckUserRightCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GST01100Front.GST01100ServiceRef.GST01100DTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GST01100Front.GST01100ServiceRef.GST01100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Only completion-argument class whose result is a value type rather than a GST01100DTO.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class ValidationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this property on a failed or cancelled call throws instead of returning a
        ''' number.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' CType unboxes element 0 to Integer; a Nothing element converts to 0 rather than
                ' failing, so a missing value cannot be told apart from a returned 0, and a boxed
                ' value of another type throws InvalidCastException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
End Namespace
