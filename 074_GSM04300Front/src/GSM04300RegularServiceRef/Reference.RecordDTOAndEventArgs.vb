' Defines the record data contract exchanged with the GSM04300 service, plus one
' completion-arguments class for each asynchronous call. GSM04300RDTO holds one record in private
' fields. DataContractSerializer reads and writes those fields through the DataMember properties,
' and any XML members the contract does not know are kept in ExtensionData so they can be sent
' back unchanged. Each CompletedEventArgs class receives a finished call's results array, error,
' cancel flag and caller state. Its Result property first throws any stored error or cancellation,
' then unwraps element zero as that call's return type. The classes share no state. Result only
' works when the array given to the constructor holds the return value at index zero.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ComponentModel


Namespace GSM04300RegularServiceRef
    
    ''' <summary>
    ''' The contract Name and Namespace set the XML element name and namespace the serializer
    ''' expects for this type, so they must match what the other side writes. If either is changed,
    ''' incoming XML is no longer recognised as this type. SerializableAttribute also lets
    ''' field-based formatters handle the class, which is why the fields carry NonSerialized and
    ''' OptionalField markers. DebuggerStepThrough makes the debugger step over these simple
    ''' accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM04300RDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM04300Back"),  _
     System.SerializableAttribute()>  _
    Public Class GSM04300RDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Kept out of field-based serialization by NonSerialized. The DataContractSerializer does
        ''' not read this field directly; it reaches the unknown-member data through the
        ''' ExtensionData property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField, here and on every field below, lets a field-based formatter read a stream
        ''' that lacks this field without throwing. The field then keeps its default: Nothing for
        ''' strings and arrays, zero for numbers, False for flags.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCATEGORY_CODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCATEGORY_DESCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCREATE_BYField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CJRNGRP_CODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CJRNGRP_NAMEField As String
        
        ''' <summary>
        ''' These date-like values are held as String, not Date. No parsing or format check happens
        ''' anywhere in this class, so whatever text is set or received is kept as is. Comparing two
        ''' of them compares text, not points in time.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLAST_ISSUE_DATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLAST_MOVE_DATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLAST_PURCHASE_DATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLAST_RECEIVED_DATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CLAST_STAKE_DATEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPRODUCT_IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPRODUCT_NAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPRODUCT_NAME_ALIASField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPURCHASE_UNITField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CSCATEGORY_CODEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CSCATEGORY_DESCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CTAX_CODE1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CTAX_CODE2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CTAX_NAME1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CTAX_NAME2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUNIT1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUNIT2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUNIT3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUNIT_RECIPEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUNIT_STAKEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUPCField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUPDATE_BYField As String
        
        ''' <summary>
        ''' A Date is a value type, so when no value is sent or set, this field stays at
        ''' Date.MinValue rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DCREATE_DATEField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DUPDATE_DATEField As Date
        
        ''' <summary>
        ''' Byte limits this value to the range 0 to 255.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ILEAD_TIMEField As Byte
        
        ''' <summary>
        ''' Flags default to False, so a flag that was never sent cannot be told apart from one
        ''' explicitly set to False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LACTIVE_FLAGField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LBUY_FLAGField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LIN_FLAGField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LOUT_FLAGField As Boolean
        
        ''' <summary>
        ''' Decimal keeps exact base-10 values, so 0.1 + 0.2 stores exactly 0.3. The conversion
        ''' factors and the unit strings sit side by side without any link or check between them; a
        ''' factor of 0 is stored as readily as 12.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NCONV_FACTOR1Field As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NCONV_FACTOR2Field As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NCONV_FACTOR_RECIPEField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NCONV_FACTOR_STAKEField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NLAST_ISSUE_COSTField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NLAST_PURCHASE_PRICEField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NLAST_RECEIVED_PRICEField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NQTY_MAXIMUMField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NQTY_MINIMUMField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NQTY_ONHANDField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NQTY_ORDERField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NQTY_PREINField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NQTY_PREOUTField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NQTY_REORDERField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NQTY_RESERVEField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NREPLACEMENT_COSTField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NVALUE_ONHANDField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NYIELD_PCTField As Decimal
        
        ''' <summary>
        ''' Array field, so it is Nothing until set or received. DataContractSerializer writes a
        ''' Byte() as base64 text in the XML.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OPHOTOField() As Byte
        
        '''<summary>
        '''Gets or sets the structure used by the serialization engine to store data not associated with the current data contract when serialized.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Returns whatever the serializer captured while reading unknown members. For an
                ' instance built in code it stays Nothing, and then no extra members are written
                ' out.
                Return Me.extensionDataField
            End Get
            Set
                ' Assigning Nothing here throws away the captured unknown members, so they are not
                ' sent back on the next serialization.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember without a Name uses the property name as the XML element name, so renaming a
        ''' property renames its element and stops it matching the other side. With no Order given,
        ''' members are written in alphabetical order of name. IsRequired defaults to False, so a
        ''' missing element leaves the backing field at its default. EmitDefaultValue defaults to
        ''' True, so a Nothing string is still written, as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCATEGORY_CODE() As String
            Get
                ' The getter returns the stored field without trimming or substituting Nothing, so
                ' callers must handle Nothing themselves.
                Return Me.CCATEGORY_CODEField
            End Get
            Set(ByVal value As String)
                ' The setter stores the value without validation. The class does not implement
                ' INotifyPropertyChanged, so controls bound to this property are not told when it
                ' changes.
                Me.CCATEGORY_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCATEGORY_DESC() As String
            Get
                Return Me.CCATEGORY_DESCField
            End Get
            Set(ByVal value As String)
                Me.CCATEGORY_DESCField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCREATE_BY() As String
            Get
                Return Me.CCREATE_BYField
            End Get
            Set(ByVal value As String)
                Me.CCREATE_BYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CJRNGRP_CODE() As String
            Get
                Return Me.CJRNGRP_CODEField
            End Get
            Set(ByVal value As String)
                Me.CJRNGRP_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CJRNGRP_NAME() As String
            Get
                Return Me.CJRNGRP_NAMEField
            End Get
            Set(ByVal value As String)
                Me.CJRNGRP_NAMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string property like the date-text fields above. An empty string and Nothing are
        ''' different values here, and both are written out as they are.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLAST_ISSUE_DATE() As String
            Get
                Return Me.CLAST_ISSUE_DATEField
            End Get
            Set(ByVal value As String)
                Me.CLAST_ISSUE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLAST_MOVE_DATE() As String
            Get
                Return Me.CLAST_MOVE_DATEField
            End Get
            Set(ByVal value As String)
                Me.CLAST_MOVE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLAST_PURCHASE_DATE() As String
            Get
                Return Me.CLAST_PURCHASE_DATEField
            End Get
            Set(ByVal value As String)
                Me.CLAST_PURCHASE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLAST_RECEIVED_DATE() As String
            Get
                Return Me.CLAST_RECEIVED_DATEField
            End Get
            Set(ByVal value As String)
                Me.CLAST_RECEIVED_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CLAST_STAKE_DATE() As String
            Get
                Return Me.CLAST_STAKE_DATEField
            End Get
            Set(ByVal value As String)
                Me.CLAST_STAKE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same pass-through pattern as every other property. No length or format rule
        ''' is enforced on the identifier.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPRODUCT_ID() As String
            Get
                Return Me.CPRODUCT_IDField
            End Get
            Set(ByVal value As String)
                Me.CPRODUCT_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPRODUCT_NAME() As String
            Get
                Return Me.CPRODUCT_NAMEField
            End Get
            Set(ByVal value As String)
                Me.CPRODUCT_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPRODUCT_NAME_ALIAS() As String
            Get
                Return Me.CPRODUCT_NAME_ALIASField
            End Get
            Set(ByVal value As String)
                Me.CPRODUCT_NAME_ALIASField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPURCHASE_UNIT() As String
            Get
                Return Me.CPURCHASE_UNITField
            End Get
            Set(ByVal value As String)
                Me.CPURCHASE_UNITField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CSCATEGORY_CODE() As String
            Get
                Return Me.CSCATEGORY_CODEField
            End Get
            Set(ByVal value As String)
                Me.CSCATEGORY_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CSCATEGORY_DESC() As String
            Get
                Return Me.CSCATEGORY_DESCField
            End Get
            Set(ByVal value As String)
                Me.CSCATEGORY_DESCField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The two tax codes and the two tax names are four independent strings. Setting a code
        ''' does not update the matching name, and nothing checks that they agree.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CTAX_CODE1() As String
            Get
                Return Me.CTAX_CODE1Field
            End Get
            Set(ByVal value As String)
                Me.CTAX_CODE1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CTAX_CODE2() As String
            Get
                Return Me.CTAX_CODE2Field
            End Get
            Set(ByVal value As String)
                Me.CTAX_CODE2Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CTAX_NAME1() As String
            Get
                Return Me.CTAX_NAME1Field
            End Get
            Set(ByVal value As String)
                Me.CTAX_NAME1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CTAX_NAME2() As String
            Get
                Return Me.CTAX_NAME2Field
            End Get
            Set(ByVal value As String)
                Me.CTAX_NAME2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' The three unit strings, like the recipe and stake units further down, are stored without
        ''' any check against the conversion-factor properties.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUNIT1() As String
            Get
                Return Me.CUNIT1Field
            End Get
            Set(ByVal value As String)
                Me.CUNIT1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUNIT2() As String
            Get
                Return Me.CUNIT2Field
            End Get
            Set(ByVal value As String)
                Me.CUNIT2Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUNIT3() As String
            Get
                Return Me.CUNIT3Field
            End Get
            Set(ByVal value As String)
                Me.CUNIT3Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUNIT_RECIPE() As String
            Get
                Return Me.CUNIT_RECIPEField
            End Get
            Set(ByVal value As String)
                Me.CUNIT_RECIPEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUNIT_STAKE() As String
            Get
                Return Me.CUNIT_STAKEField
            End Get
            Set(ByVal value As String)
                Me.CUNIT_STAKEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUPC() As String
            Get
                Return Me.CUPCField
            End Get
            Set(ByVal value As String)
                Me.CUPCField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUPDATE_BY() As String
            Get
                Return Me.CUPDATE_BYField
            End Get
            Set(ByVal value As String)
                Me.CUPDATE_BYField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an XML dateTime. If the element is absent on input, the property reads as
        ''' Date.MinValue, so test for that value rather than for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DCREATE_DATE() As Date
            Get
                Return Me.DCREATE_DATEField
            End Get
            Set(ByVal value As Date)
                Me.DCREATE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the creation date, this defaults to Date.MinValue. Nothing here keeps the update
        ''' date later than the creation date.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DUPDATE_DATE() As Date
            Get
                Return Me.DUPDATE_DATEField
            End Get
            Set(ByVal value As Date)
                Me.DUPDATE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Under Option Strict, an Integer must be converted explicitly before it is assigned here.
        ''' CByte(300) throws OverflowException, while CByte(30) stores 30.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ILEAD_TIME() As Byte
            Get
                Return Me.ILEAD_TIMEField
            End Get
            Set(ByVal value As Byte)
                Me.ILEAD_TIMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Boolean with no tri-state. The four flag properties are independent; setting one
        ''' never changes another.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LACTIVE_FLAG() As Boolean
            Get
                Return Me.LACTIVE_FLAGField
            End Get
            Set(ByVal value As Boolean)
                Me.LACTIVE_FLAGField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LBUY_FLAG() As Boolean
            Get
                Return Me.LBUY_FLAGField
            End Get
            Set(ByVal value As Boolean)
                Me.LBUY_FLAGField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LIN_FLAG() As Boolean
            Get
                Return Me.LIN_FLAGField
            End Get
            Set(ByVal value As Boolean)
                Me.LIN_FLAGField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LOUT_FLAG() As Boolean
            Get
                Return Me.LOUT_FLAGField
            End Get
            Set(ByVal value As Boolean)
                Me.LOUT_FLAGField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value passes straight through. A negative or zero factor is accepted, because no
        ''' arithmetic or range check is done inside this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NCONV_FACTOR1() As Decimal
            Get
                Return Me.NCONV_FACTOR1Field
            End Get
            Set(ByVal value As Decimal)
                Me.NCONV_FACTOR1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NCONV_FACTOR2() As Decimal
            Get
                Return Me.NCONV_FACTOR2Field
            End Get
            Set(ByVal value As Decimal)
                Me.NCONV_FACTOR2Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NCONV_FACTOR_RECIPE() As Decimal
            Get
                Return Me.NCONV_FACTOR_RECIPEField
            End Get
            Set(ByVal value As Decimal)
                Me.NCONV_FACTOR_RECIPEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NCONV_FACTOR_STAKE() As Decimal
            Get
                Return Me.NCONV_FACTOR_STAKEField
            End Get
            Set(ByVal value As Decimal)
                Me.NCONV_FACTOR_STAKEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last-issue cost, last purchase price and last received price are separate values.
        ''' None of them is derived from another here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NLAST_ISSUE_COST() As Decimal
            Get
                Return Me.NLAST_ISSUE_COSTField
            End Get
            Set(ByVal value As Decimal)
                Me.NLAST_ISSUE_COSTField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NLAST_PURCHASE_PRICE() As Decimal
            Get
                Return Me.NLAST_PURCHASE_PRICEField
            End Get
            Set(ByVal value As Decimal)
                Me.NLAST_PURCHASE_PRICEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NLAST_RECEIVED_PRICE() As Decimal
            Get
                Return Me.NLAST_RECEIVED_PRICEField
            End Get
            Set(ByVal value As Decimal)
                Me.NLAST_RECEIVED_PRICEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No rule ties the maximum to the minimum. Setting the minimum to 50 and the maximum to 10
        ''' is accepted without complaint.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NQTY_MAXIMUM() As Decimal
            Get
                Return Me.NQTY_MAXIMUMField
            End Get
            Set(ByVal value As Decimal)
                Me.NQTY_MAXIMUMField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NQTY_MINIMUM() As Decimal
            Get
                Return Me.NQTY_MINIMUMField
            End Get
            Set(ByVal value As Decimal)
                Me.NQTY_MINIMUMField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The on-hand quantity and the on-hand value are stored separately. This class never
        ''' multiplies quantity by cost, so the two can disagree.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NQTY_ONHAND() As Decimal
            Get
                Return Me.NQTY_ONHANDField
            End Get
            Set(ByVal value As Decimal)
                Me.NQTY_ONHANDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NQTY_ORDER() As Decimal
            Get
                Return Me.NQTY_ORDERField
            End Get
            Set(ByVal value As Decimal)
                Me.NQTY_ORDERField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The pending inbound and outbound quantities are independent decimals. No reserve or
        ''' available figure is worked out from them here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NQTY_PREIN() As Decimal
            Get
                Return Me.NQTY_PREINField
            End Get
            Set(ByVal value As Decimal)
                Me.NQTY_PREINField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NQTY_PREOUT() As Decimal
            Get
                Return Me.NQTY_PREOUTField
            End Get
            Set(ByVal value As Decimal)
                Me.NQTY_PREOUTField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NQTY_REORDER() As Decimal
            Get
                Return Me.NQTY_REORDERField
            End Get
            Set(ByVal value As Decimal)
                Me.NQTY_REORDERField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NQTY_RESERVE() As Decimal
            Get
                Return Me.NQTY_RESERVEField
            End Get
            Set(ByVal value As Decimal)
                Me.NQTY_RESERVEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NREPLACEMENT_COST() As Decimal
            Get
                Return Me.NREPLACEMENT_COSTField
            End Get
            Set(ByVal value As Decimal)
                Me.NREPLACEMENT_COSTField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as received; this class does not recalculate it when quantities or costs change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NVALUE_ONHAND() As Decimal
            Get
                Return Me.NVALUE_ONHANDField
            End Get
            Set(ByVal value As Decimal)
                Me.NVALUE_ONHANDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No bound is applied, so values such as 150 or -5 are kept exactly as set.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NYIELD_PCT() As Decimal
            Get
                Return Me.NYIELD_PCTField
            End Get
            Set(ByVal value As Decimal)
                Me.NYIELD_PCTField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds raw image bytes or Nothing. An empty array and Nothing are distinct, and both are
        ''' serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OPHOTO() As Byte()
            Get
                ' Returns the stored array itself rather than a copy, so changing its bytes
                ' changes this object's photo data.
                Return Me.OPHOTOField
            End Get
            Set(ByVal value() As Byte)
                ' Keeps a reference to the caller's array, so later changes the caller makes to
                ' that array show up in this object.
                Me.OPHOTOField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one asynchronous Svc_R_GetRecord call. The base
    ''' AsyncCompletedEventArgs provides Error, Cancelled and UserState, and this class adds the
    ''' typed Result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply values of the call. The code reads only element zero, as the return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the finished call's outputs. All four arguments are stored as given; none is
        ''' checked here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor keeps the exception, cancel flag and user state, which back
            ' Error, Cancelled and RaiseExceptionIfNecessary.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference as is. A Nothing or empty array only fails later, when
            ' Result is read.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As GSM04300ConDTO
            Get
                ' This runs before the array is touched. If Error is set, it throws
                ' TargetInvocationException with Error as the inner exception; otherwise, if
                ' Cancelled is True, it throws InvalidOperationException. A failed call may come
                ' with no usable results, so checking first keeps the real error from being hidden
                ' behind a NullReferenceException.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element comes back as Nothing, and an element of another type throws
                ' InvalidCastException. If the array itself is Nothing, this throws
                ' NullReferenceException; if it is empty, IndexOutOfRangeException.
                Return CType(Me.results(0),GSM04300ConDTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as the GetRecord arguments, for Svc_R_Save, and its Result is also a
    ''' GSM04300ConDTO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the Save reply values; only index zero is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the outputs of a finished Save call without checking them.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the error, cancel flag and user state to the base class for Error, Cancelled
            ' and UserState.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference and is only read when Result is accessed.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As GSM04300ConDTO
            Get
                ' Throws the stored error or the cancellation before any result is read, so a
                ' failed save never yields a half-filled DTO.
                Me.RaiseExceptionIfNecessary
                ' Casts element zero to GSM04300ConDTO. A wrong type throws InvalidCastException,
                ' and Nothing passes through as Nothing.
                Return CType(Me.results(0),GSM04300ConDTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for GetCurrency, whose Result is a GSM04300DTO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetCurrencyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values of the GetCurrency call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records the finished call's outputs for later reading.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Stored without copying or validating.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As GSM04300DTO
            Get
                ' Rethrows a failure or cancellation before the result is unwrapped.
                Me.RaiseExceptionIfNecessary
                ' Casts element zero to GSM04300DTO, giving Nothing for a Nothing element and
                ' InvalidCastException for any other type.
                Return CType(Me.results(0),GSM04300DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the Dummy call. Its Result is left as Object, without a typed cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element zero is returned uncast.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outputs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' The array is kept by reference.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws the stored error or cancellation first, as in the other classes.
                Me.RaiseExceptionIfNecessary
                ' Returns element zero without a cast. Under Option Strict, callers need an
                ' explicit CType or DirectCast to use it as a specific type.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the Deactivate call, whose result is exposed as Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DeactivateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values of the Deactivate call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outputs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Stored without checks.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws the stored failure or cancellation before any indexing happens.
                Me.RaiseExceptionIfNecessary
                ' Element zero is passed back as Object, unconverted.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckEnabledPrdctName, returning a GSM04300DTO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CheckEnabledPrdctNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values of this call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outputs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As GSM04300DTO
            Get
                ' Throws the stored error or cancellation first.
                Me.RaiseExceptionIfNecessary
                ' Casts element zero to GSM04300DTO; a Nothing element yields Nothing.
                Return CType(Me.results(0),GSM04300DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckEnabledRpclmntCost, whose Result is an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CheckEnabledRpclmntCostCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element zero is converted to Integer.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outputs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As Integer
            Get
                ' Throws the stored error or cancellation before the conversion below runs.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to Integer uses the Visual Basic conversion rules, not plain
                ' unboxing. A Nothing element becomes 0, so it cannot be told apart from a real
                ' zero. A boxed Long 5 becomes 5, the string "7" becomes 7, "abc" throws
                ' InvalidCastException, and 3000000000 throws OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for AddSRReqMaster, with an untyped Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AddSRReqMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values of this call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outputs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws the stored failure or cancellation first.
                Me.RaiseExceptionIfNecessary
                ' Returns element zero as Object; any cast is left to the caller.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for AddPJReqMaster, with an untyped Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AddPJReqMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values of this call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outputs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws the stored failure or cancellation first.
                Me.RaiseExceptionIfNecessary
                ' Element zero is returned unconverted.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for PrdctIdLostFocus, returning a GSM04300DTO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class PrdctIdLostFocusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values of this call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outputs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As GSM04300DTO
            Get
                ' Throws the stored error or cancellation before the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts element zero to GSM04300DTO, with Nothing passed through unchanged.
                Return CType(Me.results(0),GSM04300DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for CheckJournalGroup, whose Result is an Integer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class CheckJournalGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element zero is read as an Integer.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the finished call's outputs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, cancel flag and state.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<summary>
        '''<para>The return value contains the common language runtime (CLR) object obtained from the WCF service call. The results are stored in the <see cref="P:System.ComponentModel.AsyncCompletedEventArgs.UserState" /> property to determine whether the asynchronous client correctly returned the expected results.</para>
        '''</summary>
        Public ReadOnly Property Result() As Integer
            Get
                ' Throws the stored error or cancellation before the conversion.
                Me.RaiseExceptionIfNecessary
                ' Uses the same Visual Basic conversion as the RpclmntCost result. A Nothing
                ' element reads as 0, and a numeric string such as "2" converts to 2.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
End Namespace
