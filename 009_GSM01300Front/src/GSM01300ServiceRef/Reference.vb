' Defines the data contracts exchanged with a remote service, and the argument types that carry
' the results of its asynchronous calls back to the caller. R_DTOBase keeps any incoming members
' it does not recognise in ExtensionData, so a record that is read and then sent back keeps them.
' GSM01300DTO inherits that and adds flat string, date, boolean and decimal members, every one
' marked required. Each of the three completed-event-argument classes keeps the raw result array
' of one call. Through Result it raises any stored error or cancellation before returning the
' first element as a GSM01300DTO, so callers should check Error and Cancelled first or be ready to
' catch.
Option Strict On
Option Explicit On


Namespace GSM01300ServiceRef
    
    ''' <summary>
    ''' The serializer matches the contract name and namespace here against the service's messages,
    ''' not the class name, so changing either breaks exchange with the service. The KnownType entry
    ''' lets a GSM01300DTO travel where an R_DTOBase is declared; without it such a derived instance
    ''' would fail to serialize or deserialize in that position.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM01300Front.GSM01300ServiceRef.GSM01300DTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Marked NonSerialized so the classic Serializable formatters skip it; the data contract
        ''' serializer fills and reads it through the IExtensibleDataObject property below instead.
        ''' It stays Nothing until a deserialized message carries members this contract does not
        ''' declare.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        '''<summary>
        '''Gets or sets structure that contains extra data.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' The serializer reads this when writing and appends the held unknown members,
                ' which is what keeps a read-modify-send round trip from losing members this
                ' client does not declare.
                Return Me.extensionDataField
            End Get
            Set
                ' Replacing or clearing this drops whatever unknown members were kept from the
                ' last deserialization.
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''GSM01300DTO
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM01300DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01300Back"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GSM01300DTO
        Inherits GSM01300Front.GSM01300ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Each field backs the like-named property below. The properties set no Name, so their own
        ''' names are the element names on the wire and must stay in step with the service contract.
        ''' Reference-type fields start as Nothing until they are set or deserialized.
        ''' </summary>
        Private _cBsIsField As String
        
        Private _cBsIsDescField As String
        
        Private _cCompanyIdField As String
        
        Private _cCreateByField As String
        
        ''' <summary>
        ''' This text creation date is separate from the Date field _dCreateDateField; nothing in
        ''' this class derives one from the other, so the two can disagree.
        ''' </summary>
        Private _cCreateDateField As String
        
        Private _cDataCodeField As String
        
        Private _cDbCrField As String
        
        Private _cDbCrDescField As String
        
        Private _cFlagField As String
        
        Private _cFrAcnoField As String
        
        Private _cGlAccountNameField As String
        
        Private _cGlAccountNoField As String
        
        Private _cGlAccountTpField As String
        
        Private _cGlAccountTpDescField As String
        
        Private _cLangIdField As String
        
        Private _cPropertyIdField As String
        
        Private _cPropertyNameField As String
        
        Private _cRecidField As String
        
        Private _cToAcnoField As String
        
        Private _cUpdateByField As String
        
        ''' <summary>
        ''' As with the creation date, this text value and _dUpdateDateField are independent fields,
        ''' and nothing here keeps them consistent.
        ''' </summary>
        Private _cUpdateDateField As String
        
        Private _cUserIdField As String
        
        ''' <summary>
        ''' Date is a value type, so an unset value is Date.MinValue (#1/1/0001#), and it is still
        ''' sent because every member is required.
        ''' </summary>
        Private _dCreateDateField As Date
        
        Private _dUpdateDateField As Date
        
        ''' <summary>
        ''' Booleans default to False and are always emitted, so the receiver cannot tell an unset
        ''' flag from a deliberate False.
        ''' </summary>
        Private _lCGlAccountBSField As Boolean
        
        Private _lCGlAccountISField As Boolean
        
        Private _lDestinationField As Boolean
        
        Private _lPrtAsgnField As Boolean
        
        Private _lPrtBypropField As Boolean
        
        ''' <summary>
        ''' Decimal keeps exact base-10 digits; an unset value is 0 and goes out as 0.
        ''' </summary>
        Private _nSortByField As Decimal
        
        '''<summary>
        '''_cBsIs
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cBsIs() As String
            Get
                ' IsRequired:=true on each member makes deserialization throw a
                ' SerializationException when the incoming message lacks that element. An element
                ' that is present but nil still yields Nothing for the string members, so required
                ' does not mean non-null.
                Return Me._cBsIsField
            End Get
            Set
                Me._cBsIsField = value
            End Set
        End Property
        
        '''<summary>
        '''_cBsIsDesc
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cBsIsDesc() As String
            Get
                Return Me._cBsIsDescField
            End Get
            Set
                Me._cBsIsDescField = value
            End Set
        End Property
        
        '''<summary>
        '''_cCompanyId
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCompanyId() As String
            Get
                Return Me._cCompanyIdField
            End Get
            Set
                Me._cCompanyIdField = value
            End Set
        End Property
        
        '''<summary>
        '''_cCreateBy
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCreateBy() As String
            Get
                Return Me._cCreateByField
            End Get
            Set
                Me._cCreateByField = value
            End Set
        End Property
        
        '''<summary>
        '''_cCreateDate
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCreateDate() As String
            Get
                Return Me._cCreateDateField
            End Get
            Set
                Me._cCreateDateField = value
            End Set
        End Property
        
        '''<summary>
        '''_cDataCode
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDataCode() As String
            Get
                Return Me._cDataCodeField
            End Get
            Set
                Me._cDataCodeField = value
            End Set
        End Property
        
        '''<summary>
        '''_cDbCr
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDbCr() As String
            Get
                Return Me._cDbCrField
            End Get
            Set
                Me._cDbCrField = value
            End Set
        End Property
        
        '''<summary>
        '''_cDbCrDesc
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDbCrDesc() As String
            Get
                Return Me._cDbCrDescField
            End Get
            Set
                Me._cDbCrDescField = value
            End Set
        End Property
        
        '''<summary>
        '''_cFlag
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cFlag() As String
            Get
                Return Me._cFlagField
            End Get
            Set
                Me._cFlagField = value
            End Set
        End Property
        
        '''<summary>
        '''_cFrAcno
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cFrAcno() As String
            Get
                Return Me._cFrAcnoField
            End Get
            Set
                Me._cFrAcnoField = value
            End Set
        End Property
        
        '''<summary>
        '''_cGlAccountName
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cGlAccountName() As String
            Get
                Return Me._cGlAccountNameField
            End Get
            Set
                Me._cGlAccountNameField = value
            End Set
        End Property
        
        '''<summary>
        '''_cGlAccountNo
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cGlAccountNo() As String
            Get
                Return Me._cGlAccountNoField
            End Get
            Set
                Me._cGlAccountNoField = value
            End Set
        End Property
        
        '''<summary>
        '''_cGlAccountTp
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cGlAccountTp() As String
            Get
                Return Me._cGlAccountTpField
            End Get
            Set
                Me._cGlAccountTpField = value
            End Set
        End Property
        
        '''<summary>
        '''_cGlAccountTpDesc
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cGlAccountTpDesc() As String
            Get
                Return Me._cGlAccountTpDescField
            End Get
            Set
                Me._cGlAccountTpDescField = value
            End Set
        End Property
        
        '''<summary>
        '''_cLangId
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cLangId() As String
            Get
                Return Me._cLangIdField
            End Get
            Set
                Me._cLangIdField = value
            End Set
        End Property
        
        '''<summary>
        '''_cPropertyId
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cPropertyId() As String
            Get
                Return Me._cPropertyIdField
            End Get
            Set
                Me._cPropertyIdField = value
            End Set
        End Property
        
        '''<summary>
        '''_cPropertyName
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cPropertyName() As String
            Get
                Return Me._cPropertyNameField
            End Get
            Set
                Me._cPropertyNameField = value
            End Set
        End Property
        
        '''<summary>
        '''_cRecid
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cRecid() As String
            Get
                Return Me._cRecidField
            End Get
            Set
                Me._cRecidField = value
            End Set
        End Property
        
        '''<summary>
        '''_cToAcno
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cToAcno() As String
            Get
                Return Me._cToAcnoField
            End Get
            Set
                Me._cToAcnoField = value
            End Set
        End Property
        
        '''<summary>
        '''_cUpdateBy
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cUpdateBy() As String
            Get
                Return Me._cUpdateByField
            End Get
            Set
                Me._cUpdateByField = value
            End Set
        End Property
        
        '''<summary>
        '''_cUpdateDate
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cUpdateDate() As String
            Get
                Return Me._cUpdateDateField
            End Get
            Set
                Me._cUpdateDateField = value
            End Set
        End Property
        
        '''<summary>
        '''_cUserId
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cUserId() As String
            Get
                Return Me._cUserIdField
            End Get
            Set
                Me._cUserIdField = value
            End Set
        End Property
        
        '''<summary>
        '''_dCreateDate
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dCreateDate() As Date
            Get
                Return Me._dCreateDateField
            End Get
            Set
                Me._dCreateDateField = value
            End Set
        End Property
        
        '''<summary>
        '''_dUpdateDate
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dUpdateDate() As Date
            Get
                Return Me._dUpdateDateField
            End Get
            Set
                Me._dUpdateDateField = value
            End Set
        End Property
        
        '''<summary>
        '''_lCGlAccountBS
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lCGlAccountBS() As Boolean
            Get
                Return Me._lCGlAccountBSField
            End Get
            Set
                Me._lCGlAccountBSField = value
            End Set
        End Property
        
        '''<summary>
        '''_lCGlAccountIS
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lCGlAccountIS() As Boolean
            Get
                Return Me._lCGlAccountISField
            End Get
            Set
                Me._lCGlAccountISField = value
            End Set
        End Property
        
        '''<summary>
        '''_lDestination
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lDestination() As Boolean
            Get
                Return Me._lDestinationField
            End Get
            Set
                Me._lDestinationField = value
            End Set
        End Property
        
        '''<summary>
        '''_lPrtAsgn
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lPrtAsgn() As Boolean
            Get
                Return Me._lPrtAsgnField
            End Get
            Set
                Me._lPrtAsgnField = value
            End Set
        End Property
        
        '''<summary>
        '''_lPrtByprop
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lPrtByprop() As Boolean
            Get
                Return Me._lPrtBypropField
            End Get
            Set
                Me._lPrtBypropField = value
            End Set
        End Property
        
        '''<summary>
        '''_nSortBy
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _nSortBy() As Decimal
            Get
                Return Me._nSortByField
            End Get
            Set
                Me._nSortByField = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Provides data for the R_GetRecordCompleted event.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the return values of the completed call in order, and Result reads only index 0.
        ''' An empty array makes Result throw IndexOutOfRangeException, and Nothing makes it throw
        ''' NullReferenceException, once the error checks pass.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base stores the error, the cancelled flag and the caller's state object, which
            ' Error, Cancelled and UserState expose and RaiseExceptionIfNecessary checks.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is kept, not copied, so later changes to that array by whoever
            ' built this object show through Result.
            Me.results = results
        End Sub
        
        '''<summary>
        '''The result of the R_GetRecord operation.
        '''</summary>
        Public ReadOnly Property Result() As GSM01300Front.GSM01300ServiceRef.GSM01300DTO
            Get
                ' If Error is set, this throws a TargetInvocationException wrapping it; if
                ' Cancelled is true, it throws InvalidOperationException. The cast below therefore
                ' only runs for a call that finished normally. Example: a call that ended in a
                ' fault has Error set, and reading Result throws instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On requires this explicit CType from Object. A Nothing element
                ' passes through as Nothing, while an element of another type throws
                ' InvalidCastException. Example: results = {dto} with no error returns that same
                ' dto instance.
                Return CType(Me.results(0),GSM01300Front.GSM01300ServiceRef.GSM01300DTO)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Provides data for the R_SaveCompleted event.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built the same way as the get-record arguments: the base keeps error, cancellation and
        ''' state, and this class keeps the result array.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''The result of the R_Save operation.
        '''</summary>
        Public ReadOnly Property Result() As GSM01300Front.GSM01300ServiceRef.GSM01300DTO
            Get
                ' Throws for a failed or cancelled save before any element is touched, exactly as
                ' the get-record Result does.
                Me.RaiseExceptionIfNecessary
                ' Returns the record the save call handed back, read from index 0; a Nothing
                ' element or one of another type behaves as in the get-record result.
                Return CType(Me.results(0),GSM01300Front.GSM01300ServiceRef.GSM01300DTO)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Provides data for the GetCentralizedDataConditionCompleted event.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetCentralizedDataConditionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other two argument classes: only the first element of this array is
        ''' ever read.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''The result of the GetCentralizedDataCondition operation.
        '''</summary>
        Public ReadOnly Property Result() As GSM01300Front.GSM01300ServiceRef.GSM01300DTO
            Get
                ' An error or cancellation surfaces here as an exception, so check Error or
                ' Cancelled before reading Result to avoid it.
                Me.RaiseExceptionIfNecessary
                ' Returns the first result as a GSM01300DTO; an empty or Nothing array fails here
                ' with an index or null-reference exception.
                Return CType(Me.results(0),GSM01300Front.GSM01300ServiceRef.GSM01300DTO)
            End Get
        End Property
    End Class
    
End Namespace
