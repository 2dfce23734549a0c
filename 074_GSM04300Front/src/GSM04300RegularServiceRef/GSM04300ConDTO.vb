' Defines a serializable data contract: a flat record of text, date, byte, flag, decimal and
' binary values whose names point to product, category, unit, tax, stock and audit data. Each
' value lives in a private field marked optional. A public property with a plain getter and setter
' exposes that field as a data member, and serialization reads and writes through those
' properties. The class holds no shared state, runs no logic and checks nothing, so whatever a
' caller assigns is exactly what is serialized. Option Strict forces explicit conversions, so
' assigning an Integer to the Byte members needs CByte, which throws OverflowException outside 0
' to 255.
Option Strict On
Option Explicit On

Imports System

Namespace GSM04300RegularServiceRef
    
    ''' <summary>
    ''' The contract name and namespace given in this attribute are what the DataContractSerializer
    ''' matches on the wire, not the Visual Basic class or namespace names. Changing either string
    ''' stops exchange with the other side, while renaming the class alone does not.
    ''' DebuggerStepThrough makes the debugger step over every accessor below. Serializable also
    ''' lets formatter-based serializers write the private fields directly, which is where the
    ''' OptionalField marks take effect.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM04300ConDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM04300Back"),  _
     System.SerializableAttribute()>  _
    Public Class GSM04300ConDTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' OptionalField lets a formatter-based deserializer accept a stream that lacks this field,
        ''' leaving it at its default instead of failing. Every field below carries the same mark,
        ''' so each defaults the same way: Nothing for String and the byte array, 0 for Byte and
        ''' Decimal, False for Boolean, and Date.MinValue for Date.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCategoryCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCategoryDescField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCompanyIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCreateByField As String
        
        ''' <summary>
        ''' Creation is held both as text here and in cCreatedTime, and as the Date-typed
        ''' dCreateDateField further down. Nothing in this class converts between them, parses the
        ''' text or keeps the two in step, so each must be filled on its own.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCreatedDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCreatedTimeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cJrnGrpCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cJrnGrpNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastIssueDateField As String
        
        ''' <summary>
        ''' The last-activity dates here and in the neighbouring fields are kept as String, not
        ''' Date. Any text is accepted, including an empty string or Nothing, and no format is
        ''' enforced or checked by this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastMoveDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastPurchaseDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastRecalculateByField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastRecalculateDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastReceivedDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastStakeDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cModeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cProductIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cProductNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cProductNameAliasField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cPurchaseUnitField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cSCategoryCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cSCategoryDescField As String
        
        ''' <summary>
        ''' The tax code and name pairs are independent strings. Setting cTaxCode1 does not fill
        ''' cTaxName1, and lTaxFlag is not derived from whether either code is present.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cTaxCode1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cTaxCode2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cTaxName1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cTaxName2Field As String
        
        ''' <summary>
        ''' The three unit strings pair by number with the conversion factors nConvFact1 and
        ''' nConvFact2 only by naming. The class itself does not link them, so a unit can be set
        ''' without its factor and the reverse.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUnit1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUnit2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUnit3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUnitRecipeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUnitStakeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUpcField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUpdateByField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUpdateTimeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUpdatedDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cUserIdField As String
        
        ''' <summary>
        ''' Date is a value type, so a never-assigned dCreateDateField holds Date.MinValue, 1/1/0001
        ''' 00:00:00, rather than Nothing. That value is still serialized as a real date, so readers
        ''' that treat it as "no date" must test for Date.MinValue explicitly.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dCreateDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dUpdateDateField As Date
        
        ''' <summary>
        ''' Byte holds only 0 to 255, so 255 is the largest lead time this member can carry. Under
        ''' Option Strict a caller with an Integer must convert explicitly, and CByte(300) raises
        ''' OverflowException before the setter is reached.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private iLeadTimeField As Byte
        
        ''' <summary>
        ''' This Byte is a separate member from the String cPurchaseUnitField. Setting one never
        ''' updates the other, and both are serialized as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private iPurchaseUnitField As Byte
        
        ''' <summary>
        ''' Each Boolean flag defaults to False. A sender that omits one, or a freshly constructed
        ''' instance, reads as False rather than unknown, since there is no third state to mark "not
        ''' supplied".
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lActiveFlagField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lBuyFlagField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lInFlagField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lOutFlagField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private lTaxFlagField As Boolean
        
        ''' <summary>
        ''' Decimal keeps exact base-10 values with up to 28 or 29 significant digits, so 0.1 plus
        ''' 0.2 sums to exactly 0.3 here. An unset Decimal is 0, which cannot be told apart from a
        ''' real zero quantity or price.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nAvailInFutField As Decimal
        
        ''' <summary>
        ''' None of the conversion factors is checked here, so 0 is accepted. Decimal division by
        ''' zero raises DivideByZeroException, so any code dividing by nConvFact1, nConvFact2,
        ''' nConvFactRecipe or nConvFactStake has to guard against a zero factor itself.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFact1Field As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFact2Field As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFactRecipeField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFactStakeField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nIncomingField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nLastIssueCostField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nLastPurchasePriceField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nLastReceivedPriceField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nOutGoingField As Decimal
        
        ''' <summary>
        ''' The minimum and maximum quantities carry no ordering check. Setting nQtyMinimum to 10
        ''' and nQtyMaximum to 5 stores both as given, and the same holds for nQtyReorder against
        ''' either bound.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyMaximumField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyMinimumField As Decimal
        
        ''' <summary>
        ''' nQtyOnHandField and nValueOnHandField are stored separately. Nothing here multiplies a
        ''' quantity by a cost or price to produce the value, so changing one leaves the other
        ''' untouched.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyOnHandField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyOrderField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyPreInField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyPreOutField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyReorderField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyReserveField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nReplacementCostField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nValueOnHandField As Decimal
        
        ''' <summary>
        ''' The yield percentage is stored with no range check. Negative values and values above 100
        ''' are accepted unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nYieldPCTField As Decimal
        
        ''' <summary>
        ''' The photo is raw bytes with no size limit or format check in this class. A Nothing array
        ''' and a zero-length array are distinct values and serialize differently.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private oPhotoField() As Byte
        
        ''' <summary>
        ''' Every property below has this same shape: Get returns the backing field and Set stores
        ''' value with no check, trimming or event. Because DataMember gives no Name or Order, the
        ''' property name itself becomes the element name. The serializer also emits members in
        ''' alphabetical order after any base-type members, so renaming a property changes the
        ''' contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCategoryCode() As String
            Get
                Return Me.cCategoryCodeField
            End Get
            Set
                Me.cCategoryCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCategoryDesc() As String
            Get
                Return Me.cCategoryDescField
            End Get
            Set
                Me.cCategoryDescField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCompanyId() As String
            Get
                Return Me.cCompanyIdField
            End Get
            Set
                Me.cCompanyIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCreateBy() As String
            Get
                Return Me.cCreateByField
            End Get
            Set
                Me.cCreateByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' cCreatedDate and the Date-typed dCreateDate differ in spelling as well as type. Both
        ''' names are part of the contract, so each must be kept exactly as written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCreatedDate() As String
            Get
                Return Me.cCreatedDateField
            End Get
            Set
                Me.cCreatedDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cCreatedTime() As String
            Get
                Return Me.cCreatedTimeField
            End Get
            Set
                Me.cCreatedTimeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cJrnGrpCode() As String
            Get
                Return Me.cJrnGrpCodeField
            End Get
            Set
                Me.cJrnGrpCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cJrnGrpName() As String
            Get
                Return Me.cJrnGrpNameField
            End Get
            Set
                Me.cJrnGrpNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cLastIssueDate() As String
            Get
                Return Me.cLastIssueDateField
            End Get
            Set
                Me.cLastIssueDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cLastMoveDate() As String
            Get
                Return Me.cLastMoveDateField
            End Get
            Set
                Me.cLastMoveDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cLastPurchaseDate() As String
            Get
                Return Me.cLastPurchaseDateField
            End Get
            Set
                Me.cLastPurchaseDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cLastRecalculateBy() As String
            Get
                Return Me.cLastRecalculateByField
            End Get
            Set
                Me.cLastRecalculateByField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cLastRecalculateDate() As String
            Get
                Return Me.cLastRecalculateDateField
            End Get
            Set
                Me.cLastRecalculateDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cLastReceivedDate() As String
            Get
                Return Me.cLastReceivedDateField
            End Get
            Set
                Me.cLastReceivedDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cLastStakeDate() As String
            Get
                Return Me.cLastStakeDateField
            End Get
            Set
                Me.cLastStakeDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' cMode is plain text with no list of allowed values in this class, and nothing here reads
        ''' or acts on it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cMode() As String
            Get
                Return Me.cModeField
            End Get
            Set
                Me.cModeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An unset string is serialized as Nothing, which differs from an empty string. Code
        ''' reading cProductId or any other String member should handle both cases.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cProductId() As String
            Get
                Return Me.cProductIdField
            End Get
            Set
                Me.cProductIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cProductName() As String
            Get
                Return Me.cProductNameField
            End Get
            Set
                Me.cProductNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cProductNameAlias() As String
            Get
                Return Me.cProductNameAliasField
            End Get
            Set
                Me.cProductNameAliasField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cPurchaseUnit() As String
            Get
                Return Me.cPurchaseUnitField
            End Get
            Set
                Me.cPurchaseUnitField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cSCategoryCode() As String
            Get
                Return Me.cSCategoryCodeField
            End Get
            Set
                Me.cSCategoryCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cSCategoryDesc() As String
            Get
                Return Me.cSCategoryDescField
            End Get
            Set
                Me.cSCategoryDescField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cTaxCode1() As String
            Get
                Return Me.cTaxCode1Field
            End Get
            Set
                Me.cTaxCode1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cTaxCode2() As String
            Get
                Return Me.cTaxCode2Field
            End Get
            Set
                Me.cTaxCode2Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cTaxName1() As String
            Get
                Return Me.cTaxName1Field
            End Get
            Set
                Me.cTaxName1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cTaxName2() As String
            Get
                Return Me.cTaxName2Field
            End Get
            Set
                Me.cTaxName2Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUnit1() As String
            Get
                Return Me.cUnit1Field
            End Get
            Set
                Me.cUnit1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUnit2() As String
            Get
                Return Me.cUnit2Field
            End Get
            Set
                Me.cUnit2Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUnit3() As String
            Get
                Return Me.cUnit3Field
            End Get
            Set
                Me.cUnit3Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUnitRecipe() As String
            Get
                Return Me.cUnitRecipeField
            End Get
            Set
                Me.cUnitRecipeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUnitStake() As String
            Get
                Return Me.cUnitStakeField
            End Get
            Set
                Me.cUnitStakeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUpc() As String
            Get
                Return Me.cUpcField
            End Get
            Set
                Me.cUpcField = value
            End Set
        End Property
        
        ''' <summary>
        ''' cUpdateBy, cUpdateTime, cUpdatedDate and dUpdateDate are set one by one by callers. No
        ''' setter in this class stamps them automatically when another member changes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUpdateBy() As String
            Get
                Return Me.cUpdateByField
            End Get
            Set
                Me.cUpdateByField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUpdateTime() As String
            Get
                Return Me.cUpdateTimeField
            End Get
            Set
                Me.cUpdateTimeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUpdatedDate() As String
            Get
                Return Me.cUpdatedDateField
            End Get
            Set
                Me.cUpdatedDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUserId() As String
            Get
                Return Me.cUserIdField
            End Get
            Set
                Me.cUserIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property dCreateDate() As Date
            Get
                Return Me.dCreateDateField
            End Get
            Set
                Me.dCreateDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property dUpdateDate() As Date
            Get
                Return Me.dUpdateDateField
            End Get
            Set
                Me.dUpdateDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter takes a Byte, so the 0 to 255 range is enforced at the caller's conversion,
        ''' not inside the property.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property iLeadTime() As Byte
            Get
                Return Me.iLeadTimeField
            End Get
            Set
                Me.iLeadTimeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property iPurchaseUnit() As Byte
            Get
                Return Me.iPurchaseUnitField
            End Get
            Set
                Me.iPurchaseUnitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because the field defaults to False, a new instance reports lActiveFlag as False until a
        ''' caller sets it to True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lActiveFlag() As Boolean
            Get
                Return Me.lActiveFlagField
            End Get
            Set
                Me.lActiveFlagField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lBuyFlag() As Boolean
            Get
                Return Me.lBuyFlagField
            End Get
            Set
                Me.lBuyFlagField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lInFlag() As Boolean
            Get
                Return Me.lInFlagField
            End Get
            Set
                Me.lInFlagField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lOutFlag() As Boolean
            Get
                Return Me.lOutFlagField
            End Get
            Set
                Me.lOutFlagField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property lTaxFlag() As Boolean
            Get
                Return Me.lTaxFlagField
            End Get
            Set
                Me.lTaxFlagField = value
            End Set
        End Property
        
        ''' <summary>
        ''' nAvailInFut is stored, not computed. This class does not derive it from nQtyOnHand,
        ''' nIncoming, nOutGoing, nQtyReserve or the pre-in and pre-out quantities, so the caller
        ''' must fill it and keep it consistent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nAvailInFut() As Decimal
            Get
                Return Me.nAvailInFutField
            End Get
            Set
                Me.nAvailInFutField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nConvFact1() As Decimal
            Get
                Return Me.nConvFact1Field
            End Get
            Set
                Me.nConvFact1Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nConvFact2() As Decimal
            Get
                Return Me.nConvFact2Field
            End Get
            Set
                Me.nConvFact2Field = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nConvFactRecipe() As Decimal
            Get
                Return Me.nConvFactRecipeField
            End Get
            Set
                Me.nConvFactRecipeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nConvFactStake() As Decimal
            Get
                Return Me.nConvFactStakeField
            End Get
            Set
                Me.nConvFactStakeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nIncoming() As Decimal
            Get
                Return Me.nIncomingField
            End Get
            Set
                Me.nIncomingField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nLastIssueCost() As Decimal
            Get
                Return Me.nLastIssueCostField
            End Get
            Set
                Me.nLastIssueCostField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nLastPurchasePrice() As Decimal
            Get
                Return Me.nLastPurchasePriceField
            End Get
            Set
                Me.nLastPurchasePriceField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nLastReceivedPrice() As Decimal
            Get
                Return Me.nLastReceivedPriceField
            End Get
            Set
                Me.nLastReceivedPriceField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nOutGoing() As Decimal
            Get
                Return Me.nOutGoingField
            End Get
            Set
                Me.nOutGoingField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nQtyMaximum() As Decimal
            Get
                Return Me.nQtyMaximumField
            End Get
            Set
                Me.nQtyMaximumField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nQtyMinimum() As Decimal
            Get
                Return Me.nQtyMinimumField
            End Get
            Set
                Me.nQtyMinimumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading nQtyOnHand returns exactly what was last assigned or deserialized. No rounding
        ''' or scale is applied, so 12.3450 keeps its trailing zero as part of the Decimal value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nQtyOnHand() As Decimal
            Get
                Return Me.nQtyOnHandField
            End Get
            Set
                Me.nQtyOnHandField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nQtyOrder() As Decimal
            Get
                Return Me.nQtyOrderField
            End Get
            Set
                Me.nQtyOrderField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nQtyPreIn() As Decimal
            Get
                Return Me.nQtyPreInField
            End Get
            Set
                Me.nQtyPreInField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nQtyPreOut() As Decimal
            Get
                Return Me.nQtyPreOutField
            End Get
            Set
                Me.nQtyPreOutField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nQtyReorder() As Decimal
            Get
                Return Me.nQtyReorderField
            End Get
            Set
                Me.nQtyReorderField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nQtyReserve() As Decimal
            Get
                Return Me.nQtyReserveField
            End Get
            Set
                Me.nQtyReserveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' nReplacementCost, like the last issue, purchase and received prices, is independent of
        ''' the others. Setting one price never updates any other price or nValueOnHand.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nReplacementCost() As Decimal
            Get
                Return Me.nReplacementCostField
            End Get
            Set
                Me.nReplacementCostField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nValueOnHand() As Decimal
            Get
                Return Me.nValueOnHandField
            End Get
            Set
                Me.nValueOnHandField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property nYieldPCT() As Decimal
            Get
                Return Me.nYieldPCTField
            End Get
            Set
                Me.nYieldPCTField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Get returns the same array the field holds, and Set keeps the caller's array without
        ''' copying. Changing an element through either reference therefore changes what this object
        ''' serializes, so copy the array first when the source must stay independent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property oPhoto() As Byte()
            Get
                Return Me.oPhotoField
            End Get
            Set
                Me.oPhotoField = value
            End Set
        End Property
    End Class
    
End Namespace
