' Declares the client-side data contracts and asynchronous completion argument types for the
' BPT00300 service. BPT00300DTO is the main record: string, Date, Integer and Boolean members plus
' a list of BPT00300CommonDTO detail rows. Six AsyncCompletedEventArgs subclasses hold the results
' array of a finished call. Four of them expose a BPT00300DTO and two a Boolean, each read from
' the array's first element. That read happens only after RaiseExceptionIfNecessary confirms the
' call neither failed nor was cancelled. Every data member in both contracts is marked required,
' so the wire shape on both ends must match name for name.
Namespace BPT00300ServiceRef
    
    ''' <summary>
    ''' The contract name and namespace given here, not the VB class name, identify this type in the
    ''' XML the DataContractSerializer reads and writes. Changing either one makes incoming
    ''' BPT00300DTO elements unrecognised. System.Serializable separately allows field-based runtime
    ''' serialization. DebuggerStepThrough makes the debugger step over these accessors instead of
    ''' into them.
    ''' </summary>
    <System.Serializable(), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPT00300DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPT00300Back"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class BPT00300DTO
        Inherits R_FrontEnd.R_DTOBase
        
        ''' <summary>
        ''' Each private field backs the public property of the same name without the Field suffix.
        ''' Fields whose names start with _C are all String, and an unset one stays Nothing, which
        ''' is still written as a nil element.
        ''' </summary>
        Private _CACKNOWLEDGED_BY_DATEField As String
        
        ''' <summary>
        ''' Several string members come in pairs, such as this one and _CACKNOWLEDGED_BY_DATE above.
        ''' Nothing here links a pair, so setting one never changes the other, and a caller that
        ''' updates only one leaves them out of step.
        ''' </summary>
        Private _CACKNOWLEDGED_BY_DATE_DISPLAYField As String
        
        Private _CACKNOWLEDGED_BY_GM_DATEField As String
        
        Private _CACKNOWLEDGED_BY_GM_DATE_DISPLAYField As String
        
        Private _CACKNOWLEDGED_BY_GM_NAMEField As String
        
        Private _CACKNOWLEDGED_BY_NAMEField As String
        
        Private _CAPPROVED_BY_DATEField As String
        
        Private _CAPPROVED_BY_DATE_DISPLAYField As String
        
        Private _CAPPROVED_BY_NAMEField As String
        
        Private _CBUILDING_IDField As String
        
        Private _CBUILDING_NAMEField As String
        
        ''' <summary>
        ''' Company, language and user identifiers travel inside each record like any other string
        ''' member. Nothing in this type fills them in automatically, so a caller must set them
        ''' before sending.
        ''' </summary>
        Private _CCOMPANY_IDField As String
        
        Private _CDESCRIPTIONField As String
        
        Private _CENGINEERING_NAMEField As String
        
        Private _CENGINEER_APPR_DATEField As String
        
        Private _CENGINEER_APPR_DATE_DISPLAYField As String
        
        Private _CFLOOR_IDField As String
        
        Private _CFLOOR_NAMEField As String
        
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
        
        Private _CWORK_ITEM_LISTField As String
        
        Private _CWORK_SCH_DATE_FROMField As String
        
        Private _CWORK_SCH_DATE_TOField As String
        
        Private _CWORK_SCH_TIME_FROMField As String
        
        Private _CWORK_SCH_TIME_TOField As String
        
        ''' <summary>
        ''' Fields starting with _D are Date values and can never be Nothing. An unset one holds
        ''' Date.MinValue (midnight on 1 January of year 1) and is still sent, because the member is
        ''' required. The string members with matching names, such as _CREFERENCE_DATE, are stored
        ''' separately and can disagree with these.
        ''' </summary>
        Private _DREFERENCE_DATEField As Date
        
        Private _DWORK_SCH_DATE_FROMField As Date
        
        Private _DWORK_SCH_DATE_TOField As Date
        
        ''' <summary>
        ''' The schedule times are also held as full Date values. A time of day therefore travels
        ''' together with whatever date part the sender left in it, for example 1 January of year 1
        ''' if only the time was ever set.
        ''' </summary>
        Private _DWORK_SCH_TIME_FROMField As Date
        
        Private _DWORK_SCH_TIME_TOField As Date
        
        ''' <summary>
        ''' Fields starting with _I are Integer and default to 0. A record that never had them set
        ''' sends a quantity and sequence number of 0, not an absent value.
        ''' </summary>
        Private _IQTYField As Integer
        
        Private _ISEQ_NOField As Integer
        
        ''' <summary>
        ''' Fields starting with _L are Boolean and default to False, so an unset flag is
        ''' indistinguishable on the wire from one deliberately set to False.
        ''' </summary>
        Private _LEDITABLE_ON_TRXField As Boolean
        
        Private _LENABLE_REFNOField As Boolean
        
        ''' <summary>
        ''' No constructor creates this list, so it is Nothing until assigned and is then serialized
        ''' as a nil element. Code reading it from a fresh or received record must allow for Nothing
        ''' as well as for an empty list.
        ''' </summary>
        Private _ODataGridDetailListField As System.Collections.Generic.List(Of BPT00300CommonDTO)
        
        ''' <summary>
        ''' Each DataMember here has IsRequired:=true. The DataContractSerializer throws a
        ''' SerializationException when a received message lacks this element. Because no Order is
        ''' given, members are written in ordinal alphabetical order of their names, leading
        ''' underscore included, rather than in declaration order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CACKNOWLEDGED_BY_DATE() As String
            Get
                Return Me._CACKNOWLEDGED_BY_DATEField
            End Get
            Set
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
        
        ''' <summary>
        ''' Property names double as XML element names. Renaming any of them on only one side, even
        ''' to fix casing, breaks deserialization of every message, because each missing name counts
        ''' as a missing required member.
        ''' </summary>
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
        
        ''' <summary>
        ''' The same description member also appears on BPT00300CommonDTO. The two are independent:
        ''' setting the header value does not touch any detail row in _ODataGridDetailList.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDESCRIPTION() As String
            Get
                Return Me._CDESCRIPTIONField
            End Get
            Set
                Me._CDESCRIPTIONField = value
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Holds the language code as an ordinary string. This type applies no localisation itself,
        ''' and any effect on the other string members depends on what the service does with it.
        ''' </summary>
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
        
        ''' <summary>
        ''' Counterpart of _DREFERENCE_DATE kept as text. Both are required and sent together, and
        ''' the code applies no parsing or formatting between them.
        ''' </summary>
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
        
        ''' <summary>
        ''' The element name is spelled exactly as this property. Correcting the spelling here alone
        ''' would make every received record fail the required-member check.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSUBMITED_COMP_NAME() As String
            Get
                Return Me._CSUBMITED_COMP_NAMEField
            End Get
            Set
                Me._CSUBMITED_COMP_NAMEField = value
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Carries the terms-and-conditions text as a single string, with no length limit enforced
        ''' on this side. The getDefaultTermCondition result returns a whole BPT00300DTO, so callers
        ''' pick this member out of it.
        ''' </summary>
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
        
        ''' <summary>
        ''' The code value and its _NAME companion below are separate strings. Changing the code
        ''' does not refresh the name, so whichever one a screen shows may be stale until the record
        ''' is reloaded.
        ''' </summary>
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
        
        ''' <summary>
        ''' Despite the name, this member is a single String, not a collection. Any item structure
        ''' inside it must be parsed by whoever reads it, and the real detail rows travel in
        ''' _ODataGridDetailList instead.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORK_ITEM_LIST() As String
            Get
                Return Me._CWORK_ITEM_LISTField
            End Get
            Set
                Me._CWORK_ITEM_LISTField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The schedule range exists both as these strings and as the _DWORK_SCH_* Date members
        ''' further down. No check here keeps FROM at or before TO in either form.
        ''' </summary>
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
        ''' Date member with the same required rule. An unset value is serialized as Date.MinValue
        ''' rather than omitted, so the receiver sees a concrete but meaningless date.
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
        ''' Schedule start date as a Date, paired in meaning only with the string
        ''' _CWORK_SCH_DATE_FROM. Both are sent on every call.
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
        ''' Integer members such as this one send 0 when never set. That 0 is a valid value, so a
        ''' receiver cannot tell "not entered" from zero.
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
        ''' Boolean members send False when never set. A flag read from a freshly built record is
        ''' therefore False even if the intended setting was never decided.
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
        ''' The setter stores the caller's list reference as it is, and the getter returns that same
        ''' instance. Adding rows to the list after assignment changes what this record will
        ''' serialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ODataGridDetailList() As System.Collections.Generic.List(Of BPT00300CommonDTO)
            Get
                Return Me._ODataGridDetailListField
            End Get
            Set
                Me._ODataGridDetailListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The detail row uses its own contract namespace, distinct from BPT00300DTO's. Both the name
    ''' and the namespace must match the service for the rows in _ODataGridDetailList to
    ''' deserialize.
    ''' </summary>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPT00300CommonDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPT00300Common")>  _
    Public Class BPT00300CommonDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Marked NonSerialized so field-based runtime serialization skips it. The
        ''' DataContractSerializer instead reaches it through the ExtensionData property of the
        ''' interface.
        ''' </summary>
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' These private fields back the properties below one to one. String fields start as
        ''' Nothing and Integer fields as 0 until set or deserialized.
        ''' </summary>
        Private _CDESCRIPTIONField As String
        
        Private _CPROPERTY_IDField As String
        
        Private _CREFERENCE_DATEField As String
        
        Private _CREFERENCE_DATE_DISPLAYField As String
        
        Private _CREFERENCE_NOField As String
        
        Private _CTRANSACTION_CODEField As String
        
        Private _CWORKING_STATUS_NAMEField As String
        
        Private _CWORK_ITEM_LISTField As String
        
        Private _IQTYField As Integer
        
        Private _ISEQ_NOField As Integer
        
        ''' <summary>
        ''' On deserialization, elements that match no data member of this type are stored here.
        ''' They are written back when the same object is serialized again, so extra data from a
        ''' newer service contract is not lost on a round trip. Setting it to Nothing discards that
        ''' data.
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
        ''' Every row member is required, just as on BPT00300DTO. One row missing an element makes
        ''' the whole enclosing list, and so the whole record, fail to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDESCRIPTION() As String
            Get
                Return Me._CDESCRIPTIONField
            End Get
            Set
                Me._CDESCRIPTIONField = value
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
        Public Property _CREFERENCE_DATE() As String
            Get
                Return Me._CREFERENCE_DATEField
            End Get
            Set
                Me._CREFERENCE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This display string exists only on the row type. BPT00300DTO has _CREFERENCE_DATE but no
        ''' matching display member, so code copying between the two must handle this member
        ''' separately.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CREFERENCE_DATE_DISPLAY() As String
            Get
                Return Me._CREFERENCE_DATE_DISPLAYField
            End Get
            Set
                Me._CREFERENCE_DATE_DISPLAYField = value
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
        Public Property _CTRANSACTION_CODE() As String
            Get
                Return Me._CTRANSACTION_CODEField
            End Get
            Set
                Me._CTRANSACTION_CODEField = value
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
        
        ''' <summary>
        ''' As on the header record, this is a single String per row rather than a nested list.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CWORK_ITEM_LIST() As String
            Get
                Return Me._CWORK_ITEM_LISTField
            End Get
            Set
                Me._CWORK_ITEM_LISTField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Quantity per row, sent as 0 when unset. Nothing here totals the rows or compares them
        ''' with the header record's _IQTY.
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
        
        ''' <summary>
        ''' Sequence number per row. The list keeps rows in insertion order, and nothing here sorts
        ''' by this value or checks it for duplicates.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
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
    ''' Completion arguments for the record-fetch call, holding the returned BPT00300DTO together
    ''' with any error, the cancelled flag and the caller's user state.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Return values of the call, in the order the service produced them. The reference passed
        ''' to the constructor is kept, not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' MyBase.New records the exception, the cancelled flag and the user state, which Error,
        ''' Cancelled and UserState later expose. Results are stored even when an exception is
        ''' present.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result on a failed or cancelled call throws. Handlers should check Error and
        ''' Cancelled first and read Result only when both show success.
        ''' </summary>
        Public ReadOnly Property Result() As BPT00300DTO
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when Cancelled is
                ' True. When Error is set, it throws a TargetInvocationException whose
                ' InnerException is that error.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is used. A Nothing element yields Nothing, a non-DTO element
                ' throws InvalidCastException, and an empty array throws IndexOutOfRangeException.
                Return CType(Me.results(0),BPT00300DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the save call, shaped exactly like the record-fetch arguments. The
    ''' record in Result comes from the response, so it is a different instance from the one the
    ''' caller sent, even when the values match.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the save call, kept by reference as received.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, Cancelled and UserState come from the base class. Only the results array is
        ''' stored here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same guard as the other DTO results: a failed or cancelled save throws on access instead
        ''' of returning Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As BPT00300DTO
            Get
                Me.RaiseExceptionIfNecessary
                ' For example, if results holds one BPT00300DTO, that record is returned. If the
                ' first element is Nothing, Result is Nothing, and the caller must check before
                ' using its members.
                Return CType(Me.results(0),BPT00300DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the default terms-and-conditions request, which also returns a
    ''' whole BPT00300DTO rather than just a string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getDefaultTermConditionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results array untouched. The exception and cancelled values go to the base
        ''' class for RaiseExceptionIfNecessary.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Callers typically read _CTERMCONDITION from this record. Result itself is Nothing if the
        ''' service put Nothing first, so member access needs a null check.
        ''' </summary>
        Public ReadOnly Property Result() As BPT00300DTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BPT00300DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the reference-number request, returning a BPT00300DTO in the same
    ''' way as the other DTO-typed results.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getReferenceNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor keeps the error and cancellation state that the Result getter
        ''' checks before touching the array.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the first result cast to BPT00300DTO after the failure and cancellation checks.
        ''' Any other element in the array is ignored.
        ''' </summary>
        Public ReadOnly Property Result() As BPT00300DTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BPT00300DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose result is a single Boolean instead of a record.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getEnableApproveRejectCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results array as given, and hands the error, cancelled and user state values
        ''' to the base class.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Unlike the DTO-typed results, a Nothing first element doesn't stay Nothing here. CType
        ''' to Boolean turns it into False, so a missing value reads the same as an explicit False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' For example, a boxed True in element 0 returns True, while Nothing there returns
                ' False. A string such as "True" is converted by VB's CType rules rather than
                ' rejected.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Second Boolean-valued completion type, identical in shape to
    ''' getEnableApproveRejectCompletedEventArgs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class checkEditFromTenantAppsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the results array and passes the error, cancelled and user state values to the
        ''' base class, as in the other completion types.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result throws when the call failed or was cancelled. Otherwise it returns
        ''' element 0 as a Boolean, with Nothing becoming False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
End Namespace
