Option Strict On
Option Explicit On


Namespace BPT00100ServiceRef
    
    ''' <summary>
    ''' The contract name and namespace must match the service's type exactly, or the serializer
    ''' will not bind the message to this class and every call using it fails. This type's namespace
    ''' ends in BPT00100Back, while the detail-row type below uses BPT00100Common. Each must follow
    ''' its own server-side type.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="BPT00100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPT00100Back"),  _
     System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class BPT00100DTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' Each backing field pairs with one public property below. Only the properties carry
        ''' DataMember, so the field names never appear on the wire.
        ''' </summary>
        Private _CACKNOWLEDGED_BY_DATEField As String
        
        ''' <summary>
        ''' String members start as Nothing. A Nothing string is still written, as an element marked
        ''' nil, so it meets the IsRequired rule on its property. Only an element that is absent
        ''' altogether breaks that rule.
        ''' </summary>
        Private _CACKNOWLEDGED_BY_DATE_DISPLAYField As String
        
        ''' <summary>
        ''' Value strings and their _DISPLAY partners, such as this pair, are stored on their own.
        ''' Nothing in this class formats one from the other, so whatever text the caller or the
        ''' service puts into each member is sent or read back as it is.
        ''' </summary>
        Private _CACKNOWLEDGED_BY_GM_DATEField As String
        
        Private _CACKNOWLEDGED_BY_GM_DATE_DISPLAYField As String
        
        Private _CACKNOWLEDGED_BY_GM_NAMEField As String
        
        Private _CACKNOWLEDGED_BY_NAMEField As String
        
        Private _CAPPROVED_BY_DATEField As String
        
        Private _CAPPROVED_BY_DATE_DISPLAYField As String
        
        Private _CAPPROVED_BY_NAMEField As String
        
        ''' <summary>
        ''' ID and NAME members, such as _CBUILDING_ID and _CBUILDING_NAME, are not linked either.
        ''' Setting the ID leaves the NAME as it was, so code that changes an ID and reads both
        ''' later has to set the NAME as well.
        ''' </summary>
        Private _CBUILDING_IDField As String
        
        Private _CBUILDING_NAMEField As String
        
        Private _CCOMPANY_IDField As String
        
        Private _CDESCRIPTIONField As String
        
        Private _CENGINEERING_NAMEField As String
        
        Private _CENGINEER_APPR_DATEField As String
        
        Private _CENGINEER_APPR_DATE_DISPLAYField As String
        
        Private _CFLOOR_IDField As String
        
        Private _CFLOOR_NAMEField As String
        
        ''' <summary>
        ''' No string member has a length or format check. On receive, the reader quotas of the WCF
        ''' binding in use limit how long a string may be, not this class.
        ''' </summary>
        Private _CFORM_QR_CODEField As String
        
        Private _CLANG_IDField As String
        
        Private _COVT_DESCField As String
        
        Private _COVT_FORField As String
        
        Private _COVT_FOR_NAMEField As String
        
        Private _COVT_ZONEField As String
        
        Private _CPHONE_NOField As String
        
        Private _CPIC_NAMEField As String
        
        Private _CPROPERTY_IDField As String
        
        Private _CPROPERTY_NAMEField As String
        
        Private _CREFERENCE_DATEField As String
        
        Private _CREFERENCE_NOField As String
        
        Private _CREJECT_REASONField As String
        
        Private _CSUBMITED_COMP_NAMEField As String
        
        Private _CSUBMITTED_DATEField As String
        
        Private _CSUBMITTED_DATE_DISPLAYField As String
        
        Private _CSUBMITTED_NAMEField As String
        
        Private _CTENANT_APPR_DATEField As String
        
        Private _CTENANT_APPR_DATE_DISPLAYField As String
        
        Private _CTENANT_IDField As String
        
        Private _CTENANT_NAMEField As String
        
        Private _CTERMCONDITIONField As String
        
        Private _CTRANSACTION_CODEField As String
        
        Private _CTRANSACTION_NAMEField As String
        
        Private _CTRANSACTION_STATUSField As String
        
        Private _CTRANSACTION_STATUS_NAMEField As String
        
        Private _CUNIT_TYPEField As String
        
        Private _CUNIT_TYPE_NAMEField As String
        
        Private _CUSER_IDField As String
        
        Private _CVENDOR_NAMEField As String
        
        Private _CVENDOR_PHONE_NOField As String
        
        Private _CVENDOR_PICField As String
        
        Private _CWORKING_STATUSField As String
        
        Private _CWORKING_STATUS_NAMEField As String
        
        ''' <summary>
        ''' _CWORK_ITEM_LISTField is a single String, not a collection, and nothing here parses or
        ''' checks the text inside it. BPT00100CommonDTO has a member with the same name, and this
        ''' code never copies a value between the two.
        ''' </summary>
        Private _CWORK_ITEM_LISTField As String
        
        Private _CWORK_SCH_DATE_FROMField As String
        
        Private _CWORK_SCH_DATE_TOField As String
        
        Private _CWORK_SCH_TIME_FROMField As String
        
        Private _CWORK_SCH_TIME_TOField As String
        
        ''' <summary>
        ''' Date fields are value types, so an unset one holds Date.MinValue rather than Nothing,
        ''' and it is still serialized. Each has a string counterpart with a C prefix; the two are
        ''' separate members and are not kept in step here.
        ''' </summary>
        Private _DREFERENCE_DATEField As Date
        
        ''' <summary>
        ''' A Date is written with its Kind. Utc values end in Z, Local values carry the local
        ''' offset, and Unspecified values carry neither. On receive a Local value is converted to
        ''' this machine's time zone, so the clock time read back can differ from the one the sender
        ''' set.
        ''' </summary>
        Private _DWORK_SCH_DATE_FROMField As Date
        
        Private _DWORK_SCH_DATE_TOField As Date
        
        ''' <summary>
        ''' The TIME members are whole Date values, so the date part travels with the time of day.
        ''' Comparing two of them compares the full date and time unless the code takes TimeOfDay
        ''' first.
        ''' </summary>
        Private _DWORK_SCH_TIME_FROMField As Date
        
        Private _DWORK_SCH_TIME_TOField As Date
        
        ''' <summary>
        ''' Integer fields default to 0 when not set, and 0 is sent like any other value.
        ''' </summary>
        Private _IQTYField As Integer
        
        ''' <summary>
        ''' Integer members are 32-bit signed, from -2147483648 to 2147483647. A received number
        ''' outside that range, or text that is not a number, fails deserialization of the whole
        ''' reply instead of being clipped.
        ''' </summary>
        Private _ISEQ_NOField As Integer
        
        ''' <summary>
        ''' Boolean fields default to False when not set, and False is still written to the message.
        ''' </summary>
        Private _LEDITABLE_ON_TRXField As Boolean
        
        ''' <summary>
        ''' Booleans are written as the text true or false. A Boolean can never be Nothing, so an
        ''' unset one cannot be told apart from a real False on either side.
        ''' </summary>
        Private _LENABLE_REFNOField As Boolean
        
        ''' <summary>
        ''' Holds the detail rows of type BPT00100CommonDTO. It is only assigned, never created
        ''' here, so it stays Nothing until set by a caller or by deserialization.
        ''' </summary>
        Private _ODataGridDetailListField As System.Collections.Generic.List(Of BPT00100CommonDTO)
        
        ''' <summary>
        ''' IsRequired makes deserialization throw if this element is absent from a reply, and the
        ''' same holds for every member below. A reply missing any one field fails the whole call.
        ''' With no Name given, the wire name is the property name including its leading underscore.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CACKNOWLEDGED_BY_DATE() As String
            Get
                ' Every getter and setter in this class only reads or writes its backing field,
                ' with no checks and no conversion. Any value, Nothing included, is stored and
                ' later serialized exactly as given.
                Return Me._CACKNOWLEDGED_BY_DATEField
            End Get
            Set
                ' The serializer writes each received value through the property's Set, because
                ' DataMember sits on the property and not on the field. Any logic added to a
                ' setter would run once per member for every reply as well as for caller code.
                Me._CACKNOWLEDGED_BY_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CACKNOWLEDGED_BY_DATE_DISPLAY() As String
            Get
                Return Me._CACKNOWLEDGED_BY_DATE_DISPLAYField
            End Get
            Set
                Me._CACKNOWLEDGED_BY_DATE_DISPLAYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CACKNOWLEDGED_BY_GM_DATE() As String
            Get
                Return Me._CACKNOWLEDGED_BY_GM_DATEField
            End Get
            Set
                Me._CACKNOWLEDGED_BY_GM_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CACKNOWLEDGED_BY_GM_DATE_DISPLAY() As String
            Get
                Return Me._CACKNOWLEDGED_BY_GM_DATE_DISPLAYField
            End Get
            Set
                Me._CACKNOWLEDGED_BY_GM_DATE_DISPLAYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CACKNOWLEDGED_BY_GM_NAME() As String
            Get
                Return Me._CACKNOWLEDGED_BY_GM_NAMEField
            End Get
            Set
                Me._CACKNOWLEDGED_BY_GM_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CACKNOWLEDGED_BY_NAME() As String
            Get
                Return Me._CACKNOWLEDGED_BY_NAMEField
            End Get
            Set
                Me._CACKNOWLEDGED_BY_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPPROVED_BY_DATE() As String
            Get
                Return Me._CAPPROVED_BY_DATEField
            End Get
            Set
                Me._CAPPROVED_BY_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPPROVED_BY_DATE_DISPLAY() As String
            Get
                Return Me._CAPPROVED_BY_DATE_DISPLAYField
            End Get
            Set
                Me._CAPPROVED_BY_DATE_DISPLAYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPPROVED_BY_NAME() As String
            Get
                Return Me._CAPPROVED_BY_NAMEField
            End Get
            Set
                Me._CAPPROVED_BY_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CBUILDING_ID() As String
            Get
                Return Me._CBUILDING_IDField
            End Get
            Set
                Me._CBUILDING_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CBUILDING_NAME() As String
            Get
                Return Me._CBUILDING_NAMEField
            End Get
            Set
                Me._CBUILDING_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                Me._CCOMPANY_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDESCRIPTION() As String
            Get
                Return Me._CDESCRIPTIONField
            End Get
            Set
                Me._CDESCRIPTIONField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Order given, members are written in ordinal order of their names, and reading
        ''' expects that same order. Here _CENGINEERING_NAME comes before _CENGINEER_APPR_DATE:
        ''' after the shared _CENGINEER, 'I' (0x49) is lower than '_' (0x5F). An element that
        ''' arrives out of this order is not matched to its member. The declared order in this class
        ''' follows the same ordinal order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CENGINEERING_NAME() As String
            Get
                Return Me._CENGINEERING_NAMEField
            End Get
            Set
                Me._CENGINEERING_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CENGINEER_APPR_DATE() As String
            Get
                Return Me._CENGINEER_APPR_DATEField
            End Get
            Set
                Me._CENGINEER_APPR_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CENGINEER_APPR_DATE_DISPLAY() As String
            Get
                Return Me._CENGINEER_APPR_DATE_DISPLAYField
            End Get
            Set
                Me._CENGINEER_APPR_DATE_DISPLAYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CFLOOR_ID() As String
            Get
                Return Me._CFLOOR_IDField
            End Get
            Set
                Me._CFLOOR_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CFLOOR_NAME() As String
            Get
                Return Me._CFLOOR_NAMEField
            End Get
            Set
                Me._CFLOOR_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CFORM_QR_CODE() As String
            Get
                Return Me._CFORM_QR_CODEField
            End Get
            Set
                Me._CFORM_QR_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set
                Me._CLANG_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _COVT_DESC() As String
            Get
                Return Me._COVT_DESCField
            End Get
            Set
                Me._COVT_DESCField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _COVT_FOR() As String
            Get
                Return Me._COVT_FORField
            End Get
            Set
                Me._COVT_FORField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _COVT_FOR_NAME() As String
            Get
                Return Me._COVT_FOR_NAMEField
            End Get
            Set
                Me._COVT_FOR_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _COVT_ZONE() As String
            Get
                Return Me._COVT_ZONEField
            End Get
            Set
                Me._COVT_ZONEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPHONE_NO() As String
            Get
                Return Me._CPHONE_NOField
            End Get
            Set
                Me._CPHONE_NOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPIC_NAME() As String
            Get
                Return Me._CPIC_NAMEField
            End Get
            Set
                Me._CPIC_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                Me._CPROPERTY_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_NAME() As String
            Get
                Return Me._CPROPERTY_NAMEField
            End Get
            Set
                Me._CPROPERTY_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CREFERENCE_DATE() As String
            Get
                Return Me._CREFERENCE_DATEField
            End Get
            Set
                Me._CREFERENCE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CREFERENCE_NO() As String
            Get
                Return Me._CREFERENCE_NOField
            End Get
            Set
                Me._CREFERENCE_NOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CREJECT_REASON() As String
            Get
                Return Me._CREJECT_REASONField
            End Get
            Set
                Me._CREJECT_REASONField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSUBMITED_COMP_NAME() As String
            Get
                ' The member name is matched character for character against the service contract.
                ' Renaming this property or any other changes the wire name and breaks binding.
                Return Me._CSUBMITED_COMP_NAMEField
            End Get
            Set
                Me._CSUBMITED_COMP_NAMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _CSUBMITED_COMP_NAME, with a single T after _CSUBMI, sorts ahead of this member. After
        ''' _CSUBMIT, 'E' (0x45) is lower than 'T' (0x54), so ordinal order places it first even
        ''' though the names look alike.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSUBMITTED_DATE() As String
            Get
                Return Me._CSUBMITTED_DATEField
            End Get
            Set
                Me._CSUBMITTED_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSUBMITTED_DATE_DISPLAY() As String
            Get
                Return Me._CSUBMITTED_DATE_DISPLAYField
            End Get
            Set
                Me._CSUBMITTED_DATE_DISPLAYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSUBMITTED_NAME() As String
            Get
                Return Me._CSUBMITTED_NAMEField
            End Get
            Set
                Me._CSUBMITTED_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_APPR_DATE() As String
            Get
                Return Me._CTENANT_APPR_DATEField
            End Get
            Set
                Me._CTENANT_APPR_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_APPR_DATE_DISPLAY() As String
            Get
                Return Me._CTENANT_APPR_DATE_DISPLAYField
            End Get
            Set
                Me._CTENANT_APPR_DATE_DISPLAYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_ID() As String
            Get
                Return Me._CTENANT_IDField
            End Get
            Set
                Me._CTENANT_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_NAME() As String
            Get
                Return Me._CTENANT_NAMEField
            End Get
            Set
                Me._CTENANT_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTERMCONDITION() As String
            Get
                Return Me._CTERMCONDITIONField
            End Get
            Set
                Me._CTERMCONDITIONField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTRANSACTION_CODE() As String
            Get
                Return Me._CTRANSACTION_CODEField
            End Get
            Set
                Me._CTRANSACTION_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTRANSACTION_NAME() As String
            Get
                Return Me._CTRANSACTION_NAMEField
            End Get
            Set
                Me._CTRANSACTION_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTRANSACTION_STATUS() As String
            Get
                Return Me._CTRANSACTION_STATUSField
            End Get
            Set
                Me._CTRANSACTION_STATUSField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTRANSACTION_STATUS_NAME() As String
            Get
                Return Me._CTRANSACTION_STATUS_NAMEField
            End Get
            Set
                Me._CTRANSACTION_STATUS_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUNIT_TYPE() As String
            Get
                Return Me._CUNIT_TYPEField
            End Get
            Set
                Me._CUNIT_TYPEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUNIT_TYPE_NAME() As String
            Get
                Return Me._CUNIT_TYPE_NAMEField
            End Get
            Set
                Me._CUNIT_TYPE_NAMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _CUSER_ID is sent like every other member, with whatever value the caller set. This
        ''' class does not fill it from anywhere itself.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                Me._CUSER_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CVENDOR_NAME() As String
            Get
                Return Me._CVENDOR_NAMEField
            End Get
            Set
                Me._CVENDOR_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CVENDOR_PHONE_NO() As String
            Get
                Return Me._CVENDOR_PHONE_NOField
            End Get
            Set
                Me._CVENDOR_PHONE_NOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CVENDOR_PIC() As String
            Get
                Return Me._CVENDOR_PICField
            End Get
            Set
                Me._CVENDOR_PICField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The header carries both _CWORKING_STATUS and _CWORKING_STATUS_NAME. Each detail row
        ''' carries only _CWORKING_STATUS_NAME, so a row's status code cannot be read from the row
        ''' itself.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORKING_STATUS() As String
            Get
                Return Me._CWORKING_STATUSField
            End Get
            Set
                Me._CWORKING_STATUSField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORKING_STATUS_NAME() As String
            Get
                Return Me._CWORKING_STATUS_NAMEField
            End Get
            Set
                Me._CWORKING_STATUS_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORK_ITEM_LIST() As String
            Get
                Return Me._CWORK_ITEM_LISTField
            End Get
            Set
                Me._CWORK_ITEM_LISTField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORK_SCH_DATE_FROM() As String
            Get
                Return Me._CWORK_SCH_DATE_FROMField
            End Get
            Set
                Me._CWORK_SCH_DATE_FROMField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORK_SCH_DATE_TO() As String
            Get
                Return Me._CWORK_SCH_DATE_TOField
            End Get
            Set
                Me._CWORK_SCH_DATE_TOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORK_SCH_TIME_FROM() As String
            Get
                Return Me._CWORK_SCH_TIME_FROMField
            End Get
            Set
                Me._CWORK_SCH_TIME_FROMField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORK_SCH_TIME_TO() As String
            Get
                Return Me._CWORK_SCH_TIME_TOField
            End Get
            Set
                Me._CWORK_SCH_TIME_TOField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The D, I, L and O members sort after every _C member because those letters all follow
        ''' 'C'. On the wire the five dates therefore come after all the strings, then the two
        ''' integers, then the two Booleans, and the detail list comes last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DREFERENCE_DATE() As Date
            Get
                Return Me._DREFERENCE_DATEField
            End Get
            Set
                Me._DREFERENCE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The FROM and TO members, as dates or as strings, are not checked against each other. A
        ''' FROM later than its TO is stored and sent unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DWORK_SCH_DATE_FROM() As Date
            Get
                Return Me._DWORK_SCH_DATE_FROMField
            End Get
            Set
                Me._DWORK_SCH_DATE_FROMField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DWORK_SCH_DATE_TO() As Date
            Get
                Return Me._DWORK_SCH_DATE_TOField
            End Get
            Set
                Me._DWORK_SCH_DATE_TOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DWORK_SCH_TIME_FROM() As Date
            Get
                Return Me._DWORK_SCH_TIME_FROMField
            End Get
            Set
                Me._DWORK_SCH_TIME_FROMField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DWORK_SCH_TIME_TO() As Date
            Get
                Return Me._DWORK_SCH_TIME_TOField
            End Get
            Set
                Me._DWORK_SCH_TIME_TOField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _IQTY and _ISEQ_NO both hold 0 until set. A receiver cannot tell an unset number from a
        ''' deliberate 0 by the value alone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _IQTY() As Integer
            Get
                Return Me._IQTYField
            End Get
            Set
                Me._IQTYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ISEQ_NO() As Integer
            Get
                Return Me._ISEQ_NOField
            End Get
            Set
                Me._ISEQ_NOField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _LEDITABLE_ON_TRX and _LENABLE_REFNO are only ever read or written as stored flags.
        ''' Nothing in this class derives them from other members or changes them when other members
        ''' change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LEDITABLE_ON_TRX() As Boolean
            Get
                Return Me._LEDITABLE_ON_TRXField
            End Get
            Set
                Me._LEDITABLE_ON_TRXField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LENABLE_REFNO() As Boolean
            Get
                Return Me._LENABLE_REFNOField
            End Get
            Set
                Me._LENABLE_REFNOField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired on the list is met by a nil element as well as by a filled one. An empty list
        ''' is written as an empty element and read back as a List with Count 0. Nothing is written
        ''' as nil and read back as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ODataGridDetailList() As System.Collections.Generic.List(Of BPT00100CommonDTO)
            Get
                ' May be Nothing when the service sends a nil list. Callers should check before
                ' iterating the detail rows.
                Return Me._ODataGridDetailListField
            End Get
            Set
                ' The setter keeps the caller's own list reference and does not copy it. Rows
                ' added to or removed from that list after the assignment appear in this DTO and
                ' in whatever is serialized from it next.
                Me._ODataGridDetailListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This type implements IExtensibleDataObject, so elements it does not recognise are kept in
    ''' ExtensionData. They are sent back when the row is returned, which lets detail rows
    ''' round-trip through a newer service without losing fields.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="BPT00100CommonDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPT00100Common"),  _
     System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class BPT00100CommonDTO
        Inherits Global.System.Object
        Implements Global.System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of the binary serialization that the
        ''' Serializable attribute enables. The data-contract path still carries it through
        ''' ExtensionData.
        ''' </summary>
        <Global.System.NonSerializedAttribute()>  _
        Private extensionDataField As Global.System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Detail-row members share names with members of BPT00100DTO but belong to a separate
        ''' contract namespace. This code never copies values between a header and its rows.
        ''' </summary>
        Private _CDESCRIPTIONField As String
        
        Private _CPROPERTY_IDField As String
        
        Private _CREFERENCE_DATEField As String
        
        ''' <summary>
        ''' A row holds its reference date only as the strings _CREFERENCE_DATE and
        ''' _CREFERENCE_DATE_DISPLAY, with no Date member. The header, by contrast, also carries
        ''' _DREFERENCE_DATE.
        ''' </summary>
        Private _CREFERENCE_DATE_DISPLAYField As String
        
        Private _CREFERENCE_NOField As String
        
        Private _CTRANSACTION_CODEField As String
        
        Private _CWORKING_STATUS_NAMEField As String
        
        Private _CWORK_ITEM_LISTField As String
        
        Private _IQTYField As Integer
        
        ''' <summary>
        ''' A row's _ISEQ_NO is a plain integer, and nothing here keeps it unique or in step with
        ''' the row's position. The List keeps rows in insertion order, and the serializer writes
        ''' and reads them in that order. For example, rows with _ISEQ_NO 2 then 1 stay in that
        ''' order, 2 then 1, after a round trip.
        ''' </summary>
        Private _ISEQ_NOField As Integer
        
        '''<summary>
        '''Gets or sets an <see cref="T:System.Runtime.Serialization.ExtensionDataObject"/> containing data belonging to an object that is not recognized as being part of the current data contract.
        '''</summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As Global.System.Runtime.Serialization.ExtensionDataObject Implements Global.System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Filled by the serializer on deserialization. Code that builds a new row leaves
                ' it Nothing, and then nothing extra is sent.
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing here drops any unknown elements kept from a reply, so the next
                ' send of this row leaves them out. Assigning another row's ExtensionData carries
                ' that row's unknown elements along with this one.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unknown extra elements in a row are tolerated and kept, yet each of the ten known
        ''' members in this type is required. An extra element never fails a reply, but a missing
        ''' one does.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDESCRIPTION() As String
            Get
                Return Me._CDESCRIPTIONField
            End Get
            Set
                Me._CDESCRIPTIONField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A row's _CPROPERTY_ID is independent of the header's _CPROPERTY_ID. As far as this type
        ''' goes, rows with different values can sit under one header.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                Me._CPROPERTY_IDField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CREFERENCE_DATE() As String
            Get
                Return Me._CREFERENCE_DATEField
            End Get
            Set
                Me._CREFERENCE_DATEField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CREFERENCE_DATE_DISPLAY() As String
            Get
                Return Me._CREFERENCE_DATE_DISPLAYField
            End Get
            Set
                Me._CREFERENCE_DATE_DISPLAYField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CREFERENCE_NO() As String
            Get
                Return Me._CREFERENCE_NOField
            End Get
            Set
                Me._CREFERENCE_NOField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Members in this type sort by the same ordinal rule as in the header. For example,
        ''' _CWORKING_STATUS_NAME precedes _CWORK_ITEM_LIST because 'I' is lower than '_', so the
        ''' declared order here is also the order on the wire.
        ''' </summary>
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTRANSACTION_CODE() As String
            Get
                Return Me._CTRANSACTION_CODEField
            End Get
            Set
                Me._CTRANSACTION_CODEField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORKING_STATUS_NAME() As String
            Get
                Return Me._CWORKING_STATUS_NAMEField
            End Get
            Set
                Me._CWORKING_STATUS_NAMEField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORK_ITEM_LIST() As String
            Get
                Return Me._CWORK_ITEM_LISTField
            End Get
            Set
                Me._CWORK_ITEM_LISTField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _IQTY() As Integer
            Get
                Return Me._IQTYField
            End Get
            Set
                Me._IQTYField = value
            End Set
        End Property
        
        <Global.System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ISEQ_NO() As Integer
            Get
                Return Me._ISEQ_NOField
            End Get
            Set
                Me._ISEQ_NOField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds completion data for an asynchronous GetRecord call whose reply is a BPT00100DTO. The
    ''' reply values sit in results, while error, cancellation and user state come from the base
    ''' class, and Result returns the first reply value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw return values of the operation, in reply order. Only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor stores the error, the cancellation flag and the caller's state
        ''' object. This class stores only the return values.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the array reference is kept, not a copy. If the array is changed after
            ' construction, what Result returns changes with it.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result caches nothing. Each read repeats the error check and the cast, so reading it
        ''' twice returns the same object at the cost of a second check.
        ''' </summary>
        Public ReadOnly Property Result() As BPT00100DTO
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result before the error check would return data from a call that may
                ' have failed. That is why RaiseExceptionIfNecessary comes first.
                Return CType(Me.results(0),BPT00100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as the GetRecord args, for the Save call: one stored results array and a
    ''' Result typed as BPT00100DTO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' results may hold more entries than Result reads, and only the first is used. An empty
        ''' array would make Result throw IndexOutOfRangeException once the error check has passed.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BPT00100DTO
            Get
                ' If the call failed this throws, wrapping the service error, and if it was
                ' cancelled it throws an InvalidOperationException. Callers should check Error and
                ' Cancelled on the event args before reading Result.
                Me.RaiseExceptionIfNecessary
                ' results(0) holds the operation's single return value. A DTO reply is cast, not
                ' copied, and is Nothing when the service returned none.
                Return CType(Me.results(0),BPT00100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds completion data for getDefaultTermCondition. As in the two classes above, the reply is
    ''' a whole BPT00100DTO rather than a single value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getDefaultTermConditionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BPT00100DTO
            Get
                ' RaiseExceptionIfNecessary checks Cancelled before Error. A cancelled call throws
                ' InvalidOperationException even if Error is also set. Otherwise a non-Nothing
                ' Error is thrown again inside a TargetInvocationException, with the original
                ' error as InnerException.
                Me.RaiseExceptionIfNecessary
                ' CType to a class type passes Nothing through as Nothing. It throws
                ' InvalidCastException if results(0) holds an object of any type other than
                ' BPT00100DTO.
                Return CType(Me.results(0),BPT00100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds completion data for getReferenceNo, with the same single results array and
    ''' error-checked Result as the classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getReferenceNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is typed as BPT00100DTO, so the reply arrives as a whole record. It is read
        ''' through the same members as the GetRecord result, not as a lone value.
        ''' </summary>
        Public ReadOnly Property Result() As BPT00100DTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BPT00100DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These completion args return a Boolean instead of a DTO. checkEditFromTenantApps below has
    ''' the same shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getEnableApproveRejectCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The Boolean reply sits boxed as an Object at results(0) until Result converts it.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' The operation's return value is the only entry in results. It is read only after
                ' the error and cancellation check above has passed.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class checkEditFromTenantAppsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Option Strict On requires this explicit CType to turn the Object into a Boolean,
                ' and the conversion follows Visual Basic's rules. A boxed Boolean comes back as
                ' it was, while a Nothing entry yields False rather than an exception, so a
                ' missing reply value reads the same as a real False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
End Namespace
