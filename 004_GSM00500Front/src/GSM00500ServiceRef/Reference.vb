' Defines the client-side data contracts and completion arguments used to exchange one record type
' with a remote service. R_DTOBase carries any XML members the client does not recognize, so they
' survive a round trip. GSM00500DTO extends it with string, date, integer and boolean members,
' each marked IsRequired, so an incoming message that lacks any one of them fails to deserialize.
' Each completion-args class holds the results array from an asynchronous call. Its Result
' property first rethrows a stored error or cancellation, then converts element 0 to that
' operation's return type, so callers should test Error and Cancelled, or catch, before reading
' Result.
Option Strict On
Option Explicit On


Namespace GSM00500ServiceRef
    
    ''' <summary>
    ''' KnownType lets the data contract serializer accept a GSM00500DTO wherever an R_DTOBase is
    ''' declared; without it a derived instance in a base-typed slot fails to deserialize. The
    ''' contract Name and Namespace must match what the service emits, or incoming elements will not
    ''' map to this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM00500Front.GSM00500ServiceRef.GSM00500DTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps this out of field-based serialization under the Serializable
        ''' attribute; the data contract serializer reaches it only through the ExtensionData
        ''' property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' During deserialization the serializer stores here any members present in the XML but
        ''' absent from the contract, and writes them back on the next send, so extra fields are not
        ''' lost in a round trip. Browsable(false) hides it from designer property grids.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Nothing until a deserialization stores unknown members, so a locally constructed
                ' instance sends no extra data.
                Return Me.extensionDataField
            End Get
            Set
                ' Replacing or clearing this value drops the preserved unknown members from the
                ' next outgoing message.
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''GSM00500DTO
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM00500DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM00500Back"),  _
     System.SerializableAttribute()>  _
    Public Class GSM00500DTO
        Inherits GSM00500Front.GSM00500ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Starts as Nothing, like every string field here; because the member is required, the
        ''' serializer still writes it when unset, as a nil element rather than omitting it.
        ''' </summary>
        Private _CPROPERTY_IDField As String
        
        Private _cCenterCodeField As String
        
        Private _cCenterNameField As String
        
        Private _cCodeField As String
        
        Private _cCompanyIdField As String
        
        Private _cCreateByField As String
        
        Private _cDeptCodeField As String
        
        Private _cDeptNameField As String
        
        Private _cDescField As String
        
        Private _cLanguageIdField As String
        
        Private _cManagerNameField As String
        
        Private _cNonActiveDateField As String
        
        Private _cParentDeptField As String
        
        Private _cParentDeptNameField As String
        
        Private _cUpdateByField As String
        
        Private _cUserIdField As String
        
        ''' <summary>
        ''' Date is a value type, so a new instance holds Date.MinValue (midnight, 1 January 0001)
        ''' here rather than Nothing, and that value is what gets sent if the member is never set.
        ''' </summary>
        Private _dCreateDateField As Date
        
        ''' <summary>
        ''' This field exists alongside the string _cNonActiveDateField, and nothing in this class
        ''' keeps the two in step; each is set and serialized on its own.
        ''' </summary>
        Private _dNonActiveDateField As Date
        
        Private _dUpdateDateField As Date
        
        ''' <summary>
        ''' Defaults to 0 until set or deserialized.
        ''' </summary>
        Private _iDeptLevelField As Integer
        
        ''' <summary>
        ''' Defaults to False, which is also what gets serialized if the member is never assigned.
        ''' </summary>
        Private _lActiveFlagField As Boolean
        
        Private _lEveryoneFlagField As Boolean
        
        '''<summary>
        '''_CPROPERTY_ID
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                ' Returns the stored reference unchanged, with no trimming or substitution, so
                ' Nothing comes back when the member was never set or arrived as nil.
                Return Me._CPROPERTY_IDField
            End Get
            Set
                ' ReferenceEquals compares object identity, not text. Assigning an equal string
                ' held in a different instance still replaces the field, while assigning Nothing
                ' to a field that is already Nothing skips the store. Either way the field ends up
                ' equal to value.
                If (Object.ReferenceEquals(Me._CPROPERTY_IDField, value) <> true) Then
                    Me._CPROPERTY_IDField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cCenterCode
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCenterCode() As String
            Get
                Return Me._cCenterCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cCenterCodeField, value) <> true) Then
                    Me._cCenterCodeField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cCenterName
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCenterName() As String
            Get
                Return Me._cCenterNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cCenterNameField, value) <> true) Then
                    Me._cCenterNameField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cCode
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCode() As String
            Get
                Return Me._cCodeField
            End Get
            Set
                ' Example: the field holds "A01" and value is a new string built as "A0" & "1".
                ' The references differ, so the assignment runs even though the text matches; the
                ' observable result is the same.
                If (Object.ReferenceEquals(Me._cCodeField, value) <> true) Then
                    Me._cCodeField = value
                End If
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
                If (Object.ReferenceEquals(Me._cCompanyIdField, value) <> true) Then
                    Me._cCompanyIdField = value
                End If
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
                If (Object.ReferenceEquals(Me._cCreateByField, value) <> true) Then
                    Me._cCreateByField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cDeptCode
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDeptCode() As String
            Get
                Return Me._cDeptCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cDeptCodeField, value) <> true) Then
                    Me._cDeptCodeField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cDeptName
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDeptName() As String
            Get
                Return Me._cDeptNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cDeptNameField, value) <> true) Then
                    Me._cDeptNameField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cDesc
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDesc() As String
            Get
                Return Me._cDescField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cDescField, value) <> true) Then
                    Me._cDescField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cLanguageId
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cLanguageId() As String
            Get
                Return Me._cLanguageIdField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cLanguageIdField, value) <> true) Then
                    Me._cLanguageIdField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cManagerName
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cManagerName() As String
            Get
                Return Me._cManagerNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cManagerNameField, value) <> true) Then
                    Me._cManagerNameField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cNonActiveDate
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cNonActiveDate() As String
            Get
                Return Me._cNonActiveDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cNonActiveDateField, value) <> true) Then
                    Me._cNonActiveDateField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cParentDept
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cParentDept() As String
            Get
                Return Me._cParentDeptField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cParentDeptField, value) <> true) Then
                    Me._cParentDeptField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_cParentDeptName
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cParentDeptName() As String
            Get
                Return Me._cParentDeptNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me._cParentDeptNameField, value) <> true) Then
                    Me._cParentDeptNameField = value
                End If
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
                If (Object.ReferenceEquals(Me._cUpdateByField, value) <> true) Then
                    Me._cUpdateByField = value
                End If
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
                If (Object.ReferenceEquals(Me._cUserIdField, value) <> true) Then
                    Me._cUserIdField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_dCreateDate
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dCreateDate() As Date
            Get
                ' Callers get a copy of the Date value, so changing the returned value does not
                ' alter the record.
                Return Me._dCreateDateField
            End Get
            Set
                ' Unlike the string, Integer and Boolean setters, the Date setters store without a
                ' comparison guard; for a value type the outcome is identical.
                Me._dCreateDateField = value
            End Set
        End Property
        
        '''<summary>
        '''_dNonActiveDate
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dNonActiveDate() As Date
            Get
                Return Me._dNonActiveDateField
            End Get
            Set
                ' Setting this does not update _cNonActiveDate; a caller that relies on both must
                ' assign both.
                Me._dNonActiveDateField = value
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
        '''_iDeptLevel
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _iDeptLevel() As Integer
            Get
                Return Me._iDeptLevelField
            End Get
            Set
                ' Integer.Equals compares values: with the field at 2, assigning 2 skips the
                ' store, while assigning 3 stores 3.
                If (Me._iDeptLevelField.Equals(value) <> true) Then
                    Me._iDeptLevelField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_lActiveFlag
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lActiveFlag() As Boolean
            Get
                Return Me._lActiveFlagField
            End Get
            Set
                ' Boolean.Equals is a value comparison, so only a real change from True to False
                ' or back writes the field.
                If (Me._lActiveFlagField.Equals(value) <> true) Then
                    Me._lActiveFlagField = value
                End If
            End Set
        End Property
        
        '''<summary>
        '''_lEveryoneFlag
        '''</summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lEveryoneFlag() As Boolean
            Get
                Return Me._lEveryoneFlagField
            End Get
            Set
                If (Me._lEveryoneFlagField.Equals(value) <> true) Then
                    Me._lEveryoneFlagField = value
                End If
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Svc_R_GetRecord_Completed 的事件自變數類別。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Output values from the asynchronous call, in the order the operation returns them; only
        ''' element 0 is read by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception, cancelled flag and caller's user state pass to the base class, which
        ''' exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array reference itself is stored, so the elements Result reads are the ones
            ' placed there by whoever built the array.
            Me.results = results
        End Sub
        
        '''<summary>
        '''呼叫服務作業所傳回的結果。
        '''</summary>
        Public ReadOnly Property Result() As GSM00500Front.GSM00500ServiceRef.GSM00500DTO
            Get
                ' Throws a TargetInvocationException wrapping Error when one was recorded, or an
                ' InvalidOperationException when Cancelled is True. This runs before the array is
                ' touched, so a failed call never yields a partial result.
                Me.RaiseExceptionIfNecessary
                ' A plain reference cast: a Nothing element comes back as Nothing, and an element
                ' of any other type throws InvalidCastException.
                Return CType(Me.results(0),GSM00500Front.GSM00500ServiceRef.GSM00500DTO)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Svc_R_Save_Completed 的事件自變數類別。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same four-argument shape as the other completion classes; the base class keeps the error
        ''' and cancel state that Result checks.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''呼叫服務作業所傳回的結果。
        '''</summary>
        Public ReadOnly Property Result() As GSM00500Front.GSM00500ServiceRef.GSM00500DTO
            Get
                ' The check repeats on every read of Result, so a failed save throws each time the
                ' property is read, not just the first time.
                Me.RaiseExceptionIfNecessary
                ' Repeated reads return the same object reference from the array; changes made to
                ' it are visible to every later reader.
                Return CType(Me.results(0),GSM00500Front.GSM00500ServiceRef.GSM00500DTO)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''CheckLevelChild_Completed 的事件自變數類別。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CheckLevelChildCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' For this operation the array is expected to carry a single integer in element 0.
            Me.results = results
        End Sub
        
        '''<summary>
        '''呼叫服務作業所傳回的結果。
        '''</summary>
        Public ReadOnly Property Result() As Integer
            Get
                ' Checking first means a failed call surfaces its exception instead of turning
                ' into a misleading 0 from the conversion below.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Integer follows VB conversion rules rather than plain
                ' unboxing: a boxed Integer returns as is, Nothing becomes 0, and a numeric string
                ' such as "3" is parsed to 3.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''ActivateProcess_Completed 的事件自變數類別。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ActivateProcessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The base class makes UserState available, letting a handler match this completion to
            ' the call that started it when several are outstanding.
            Me.results = results
        End Sub
        
        '''<summary>
        '''呼叫服務作業所傳回的結果。
        '''</summary>
        Public ReadOnly Property Result() As GSM00500Front.GSM00500ServiceRef.GSM00500DTO
            Get
                ' When the call was cancelled this throws an InvalidOperationException; a handler
                ' that expects cancellation should test Cancelled instead of reading Result.
                Me.RaiseExceptionIfNecessary
                ' Reference cast to the DTO; the result can be Nothing if the service returned no
                ' object.
                Return CType(Me.results(0),GSM00500Front.GSM00500ServiceRef.GSM00500DTO)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''CheckLoad_Completed 的事件自變數類別。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CheckLoadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Element 0 is expected to hold the operation's Boolean outcome.
            Me.results = results
        End Sub
        
        '''<summary>
        '''呼叫服務作業所傳回的結果。
        '''</summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Reading Result inside a handler without testing Error first lets the wrapped
                ' service exception propagate out of that handler.
                Me.RaiseExceptionIfNecessary
                ' VB conversion from Object turns Nothing into False, so a missing value reads as
                ' False rather than throwing; a boxed Boolean returns unchanged.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT_Completed 的事件自變數類別。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class RSP_GSM_DEPARTMENT_MOVE_DEPARTMENTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Holds the reply values for this operation, whose first element is a DTO.
            Me.results = results
        End Sub
        
        '''<summary>
        '''呼叫服務作業所傳回的結果。
        '''</summary>
        Public ReadOnly Property Result() As GSM00500Front.GSM00500ServiceRef.GSM00500DTO
            Get
                ' Error takes priority: when both an error and cancellation are recorded, the
                ' TargetInvocationException is the one thrown.
                Me.RaiseExceptionIfNecessary
                ' An element that is not a GSM00500DTO throws InvalidCastException here, after the
                ' error and cancel checks have already passed.
                Return CType(Me.results(0),GSM00500Front.GSM00500ServiceRef.GSM00500DTO)
            End Get
        End Property
    End Class
End Namespace
