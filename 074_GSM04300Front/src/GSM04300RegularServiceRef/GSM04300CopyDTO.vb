' Carries one product record as a WCF data contract between this front end and the service, with
' fields that hold stock quantities, costs, units, tax codes, category and journal-group codes,
' audit stamps and a photo. DataContractSerializer reads and writes only the public properties
' marked DataMember, and each of these simply gets or sets one private backing field, so no value
' is derived, validated or kept consistent here. Any XML element the class does not recognise is
' kept in ExtensionData and written back on the next serialization, so a record can pass through
' this side and keep members it has no property for. The Serializable and OptionalField markings
' serve the separate binary serialization path, where only the fields count.
Namespace GSM04300RegularServiceRef
    
    ''' <summary>
    ''' The contract name and namespace set here must match the ones the service side uses for the
    ''' same type, because DataContractSerializer matches the root element by both; if either is
    ''' changed on one side only, the message no longer maps onto this class. DebuggerStepThrough
    ''' makes the debugger step over every accessor below.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM04300CopyDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM04300Back"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GSM04300CopyDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Binary serialization skips this field, so members held for round-tripping are dropped if
        ''' the object goes through that path. They are kept only by DataContractSerializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField matters only for binary serialization: a stream that lacks this field
        ''' still deserializes, and the field keeps its default. Every backing field in this class
        ''' carries the same marking. The first letter of each name matches its declared type
        ''' throughout: c for String, d for Date, i for Byte, l for Boolean, n for Decimal and o for
        ''' the byte array.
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
        ''' This String and the Date field dCreateDateField are separate members. Nothing here keeps
        ''' the two consistent, so a sender may fill one and leave the other at Nothing or
        ''' Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCreatedDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cCreatedTimeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cJrnGrpCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cJrnGrpNameField As String
        
        ''' <summary>
        ''' The cLast*Date fields, like cCreatedDate and cUpdatedDate, are plain text. They are
        ''' stored and sent exactly as given, with no parsing or format check, so their format is
        ''' whatever the sender produced.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastIssueDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastMoveDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastPurchaseDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastReceivedDateField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cLastStakeDateField As String
        
        ''' <summary>
        ''' Held as free text; this class attaches no fixed set of values to it and accepts Nothing
        ''' or an empty string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cModeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cProductIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cProductNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cProductNameAliasField As String
        
        ''' <summary>
        ''' Unit names and the nConvFact* decimals are separate members. Nothing links a unit name
        ''' to a factor or checks that both are present, so a record can carry a factor with no unit
        ''' name or the reverse.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cPurchaseUnitField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cSCategoryCodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cSCategoryDescField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cTaxCode1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cTaxCode2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cTaxName1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private cTaxName2Field As String
        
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
        ''' A Date that is missing from the message stays at Date.MinValue, which can't be told
        ''' apart from a value someone actually sent as Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dCreateDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private dUpdateDateField As Date
        
        ''' <summary>
        ''' Byte limits this value to 0 through 255. Assigning an Integer such as 300 through CByte
        ''' raises OverflowException, and an out-of-range number in an incoming message makes
        ''' deserialization fail instead of being clipped.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private iLeadTimeField As Byte
        
        ''' <summary>
        ''' Boolean flags default to False, so an element missing from the message reads the same as
        ''' an explicit False. These five flags are independent; no combination is enforced.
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
        ''' Decimal keeps base-10 values exactly, for example 0.1 + 0.2 gives exactly 0.3. An
        ''' element missing from the message leaves 0, which reads the same as a real zero.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nAvailInFutField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFact1Field As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFact2Field As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFactRecipeField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nConvFactStakeField As Decimal
        
        ''' <summary>
        ''' nIncoming, nOutGoing, nAvailInFut and the nQty* quantities are stored side by side. None
        ''' is computed from the others here, so a sender can deliver totals that don't add up and
        ''' this class will pass them on unchanged.
        ''' </summary>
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyMaximumField As Decimal
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nQtyMinimumField As Decimal
        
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
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private nYieldPCTField As Decimal
        
        ''' <summary>
        ''' Array field with no initializer, so it is Nothing until a value is set or read from a
        ''' message. An empty array and Nothing are different states, and code reading it has to
        ''' allow for both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private oPhotoField() As Byte
        
        ''' <summary>
        ''' Browsable(false) hides this property from property grids and from binding lists that
        ''' honour BrowsableAttribute, so it does not show up as a bindable column next to the data
        ''' members.
        ''' </summary>
        <System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, each XML element name is the property name itself, so renaming a
        ''' property changes the wire name and breaks matching with the service. With no Order
        ''' given, members are written in ordinal name order. An element that arrives out of that
        ''' order is not matched: it goes into ExtensionData, and the property keeps its default.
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
        ''' Text counterpart of dCreateDate; see its backing field for how the two relate.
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
        ''' The setter stores any string, so callers cannot rely on this class to reject values they
        ''' do not expect.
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
        ''' No uniqueness or non-empty rule is applied here; two instances can carry the same value,
        ''' and an instance can carry Nothing.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property cUpdateBy() As String
            Get
                Return Me.cUpdateByField
            End Get
            Set
                Me.cUpdateByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ordinal ordering compares character codes, so after the shared prefix cUpdate the
        ''' uppercase T (0x54) sorts before the lowercase d (0x64). That makes cUpdateTime come
        ''' before cUpdatedDate on the wire, which is also their order in this file.
        ''' </summary>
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
        
        ''' <summary>
        ''' DataContractSerializer writes a Utc value with a Z marker, a Local value with its offset
        ''' and an Unspecified value with neither. A Local value is read back as local time on the
        ''' receiving machine, so Kind decides whether the clock time shifts in transit.
        ''' </summary>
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
        ''' Exposes the Byte as is. A caller doing arithmetic, such as adding 10 to 250, has to
        ''' convert to a wider type first or the conversion back raises OverflowException.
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
        
        ''' <summary>
        ''' As with the other l* flags, an unset value and an explicit False look the same after a
        ''' round trip.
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
        ''' Returned as stored; not derived from the on-hand, incoming or outgoing quantities in
        ''' this object.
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
        
        ''' <summary>
        ''' Defaults to 0 when absent. Decimal division by 0 raises DivideByZeroException, so code
        ''' that converts units with this factor has to handle that case.
        ''' </summary>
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
        
        ''' <summary>
        ''' No range or scale is applied; 150 or -5 is stored and sent exactly as given.
        ''' </summary>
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
        ''' The getter hands out the field's own array and the setter keeps the caller's array, so
        ''' changing its bytes afterwards changes this object's photo too. In XML the serializer
        ''' writes the bytes as base64 text, which makes the message about four thirds the size of
        ''' the raw data.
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
