' Four data classes carry records to and from a web service through XmlSerializer: a charge entry,
' an allocation entry, an invoice detail line with its meter readings and amounts, and a payment
' entry. Each class keeps its values in private backing fields and exposes them as properties.
' Each property's XmlElementAttribute Order fixes the sequence of child elements, and
' XmlTypeAttribute places every type in one shared XML namespace. Each setter stores the value and
' then raises PropertyChanged with the property's name, so bound views and other listeners see
' every assignment. No value is validated, converted or computed from another, so callers must
' fill related fields themselves.
Imports System.ServiceModel


Namespace WS_GetPropertyRef

    ''' <summary>
    ''' Serializable permits runtime serialization of the instance's fields. XmlTypeAttribute
    ''' qualifies the type's XML in the namespace it names. DebuggerStepThroughAttribute makes the
    ''' debugger step over these accessors rather than into them. DesignerCategory "code" makes the
    ''' designer open the class as code. Inherits Object changes nothing, since every class already
    ''' derives from it.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AdditionDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The backing fields are written only by their matching setters. A new instance starts
        ''' with Nothing in each String and 0 in the Double until the serializer or a caller assigns
        ''' them.
        ''' </summary>
        Private companyIdField As String

        Private seqNoField As String

        Private chargeTypeField As String

        Private chargeIdField As String

        Private chargeNameField As String

        Private amountField As Double

        ''' <summary>
        ''' Order gives each child element's position, here 0 through 5. XmlSerializer rejects a
        ''' type where only some serialized public members carry Order, so a new property here needs
        ''' its own Order, for example 6, or building the serializer throws
        ''' InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CompanyId() As String
            Get
                ' The getter returns the stored reference as is. After deserialization it is
                ' Nothing when the incoming XML lacked this element.
                Return Me.companyIdField
            End Get
            Set
                Me.companyIdField = value
                ' The string must match the property name exactly. If the property is renamed and
                ' this literal is not, listeners receive a name that matches no property and bound
                ' controls stop refreshing.
                Me.RaisePropertyChanged("CompanyId")
            End Set
        End Property

        ''' <summary>
        ''' No ElementName is given, so the XML element is named after the property. Renaming SeqNo
        ''' therefore also renames the element on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SeqNo() As String
            Get
                Return Me.seqNoField
            End Get
            Set
                Me.seqNoField = value
                Me.RaisePropertyChanged("SeqNo")
            End Set
        End Property

        ''' <summary>
        ''' ChargeType, ChargeId and ChargeName are independent strings. Setting one never fills or
        ''' checks the others.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ChargeType() As String
            Get
                Return Me.chargeTypeField
            End Get
            Set
                Me.chargeTypeField = value
                Me.RaisePropertyChanged("ChargeType")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ChargeId() As String
            Get
                Return Me.chargeIdField
            End Get
            Set
                Me.chargeIdField = value
                Me.RaisePropertyChanged("ChargeId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ChargeName() As String
            Get
                Return Me.chargeNameField
            End Get
            Set
                Me.chargeNameField = value
                Me.RaisePropertyChanged("ChargeName")
            End Set
        End Property

        ''' <summary>
        ''' A Double is a value type, so XmlSerializer always writes this element. An Amount that
        ''' was never set goes out as 0 and cannot be told apart from a real zero, while a String
        ''' left as Nothing is simply omitted. The number is written culture-invariantly, so 1250.5
        ''' is sent as 1250.5 on any locale.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                ' The setter accepts any Double, including negatives, NaN and infinities, because
                ' no range check is made before storing.
                Me.amountField = value
                Me.RaisePropertyChanged("Amount")
            End Set
        End Property

        ''' <summary>
        ''' Implementing INotifyPropertyChanged lets data binding subscribe to this event. With no
        ''' subscribers RaiseEvent does nothing, so the setters also work outside binding.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter calls this after storing its value. There is no comparison with the old
        ''' value, so assigning the same Amount twice notifies listeners twice. Being Protected, it
        ''' also lets a subclass announce changes to its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is always the instance itself, and each call builds new event arguments
            ' carrying only the property name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Follows the same attribute set, backing-field and notification pattern as AdditionDTO. It
    ''' carries a company id, a reference number, a reference date kept as text, a group reference
    ''' and two amounts, in Order 0 through 5.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AllocDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private companyIdField As String

        Private refNoField As String

        ''' <summary>
        ''' The date is held as plain text, so nothing here parses it or applies a culture. Whatever
        ''' string arrives is stored and sent back unchanged, and comparing two dates means
        ''' comparing strings unless the caller parses them.
        ''' </summary>
        Private refDateField As String

        Private invGrpRefnoField As String

        Private amountField As Double

        ''' <summary>
        ''' Amount and AmountLoc are separate Doubles, and neither is derived from the other.
        ''' Setting Amount to 100 on a new instance leaves AmountLoc at 0 until it is assigned
        ''' separately.
        ''' </summary>
        Private amountLocField As Double

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CompanyId() As String
            Get
                Return Me.companyIdField
            End Get
            Set
                Me.companyIdField = value
                Me.RaisePropertyChanged("CompanyId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property RefNo() As String
            Get
                Return Me.refNoField
            End Get
            Set
                Me.refNoField = value
                Me.RaisePropertyChanged("RefNo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property RefDate() As String
            Get
                Return Me.refDateField
            End Get
            Set
                Me.refDateField = value
                Me.RaisePropertyChanged("RefDate")
            End Set
        End Property

        ''' <summary>
        ''' XML element names are case-sensitive and taken from the property name. This element is
        ''' InvGrpRefno, while InvoiceDetailDTO uses InvGrpRefNo. Changing either spelling changes
        ''' which element the serializer reads and writes for that class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property InvGrpRefno() As String
            Get
                Return Me.invGrpRefnoField
            End Get
            Set
                Me.invGrpRefnoField = value
                Me.RaisePropertyChanged("InvGrpRefno")
            End Set
        End Property

        ''' <summary>
        ''' Amount comes before AmountLoc in the element sequence because of Order 4 and 5. Swapping
        ''' the numbers swaps their positions in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
                Me.RaisePropertyChanged("Amount")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property AmountLoc() As Double
            Get
                Return Me.amountLocField
            End Get
            Set
                Me.amountLocField = value
                Me.RaisePropertyChanged("AmountLoc")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Carries one invoice detail line in 51 serialized properties, Order 0 through 50. They cover
    ''' company, agreement, period, location ids, customer, utility, dates, meter readings, charge
    ''' and tax amounts, and invoice references. As in the other classes, every value is stored as
    ''' given and none is calculated.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InvoiceDetailDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' The String fields start as Nothing and the Double fields as 0. When deserialized XML
        ''' omits an element, the String stays Nothing while the Double stays 0, which a reader
        ''' cannot tell from a sent zero.
        ''' </summary>
        Private companyIdField As String

        Private agreementNoField As String

        Private periodField As String

        Private propertyIdField As String

        Private propertyNameField As String

        Private buildingField As String

        Private floorIdField As String

        Private unitIdField As String

        Private shopNameField As String

        Private customerField As String

        Private customerNameField As String

        Private seqNoField As String

        Private utilityTypeField As String

        Private utilityIdField As String

        Private utilityNameField As String

        ''' <summary>
        ''' StartDate and EndDate are strings, so no ordering check is made. An EndDate earlier than
        ''' StartDate is stored without complaint.
        ''' </summary>
        Private startDateField As String

        Private endDateField As String

        Private chargeAmtField As Double

        Private profitAmtField As Double

        Private taxAmtField As Double

        ''' <summary>
        ''' Invoiced is text rather than Boolean. The serializer passes it through without
        ''' interpreting it, so callers must agree on the values themselves.
        ''' </summary>
        Private invoicedField As String

        Private invoiceNoField As String

        Private invoiceSeqField As String

        ''' <summary>
        ''' StartQty, EndQty and Usage are stored separately. With StartQty 100 and EndQty 150,
        ''' Usage stays 0 until the caller sets it to 50. The same holds for WBPStartQty, WBPEndQty
        ''' and UsageWBP.
        ''' </summary>
        Private startQtyField As Double

        Private endQtyField As Double

        Private usageField As Double

        Private wBPStartQtyField As Double

        Private wBPEndQtyField As Double

        Private usageWBPField As Double

        Private standingAmtField As Double

        Private consumptionAmountField As Double

        Private consumptionAmtWBPField As Double

        ''' <summary>
        ''' AdminPct and RetributionPct are strings, while AdminAmt and Retribution are Doubles. Any
        ''' arithmetic on a percentage requires the caller to parse it first, and nothing here ties
        ''' a percentage to its amount.
        ''' </summary>
        Private adminPctField As String

        Private adminAmtField As Double

        Private maintenanceAmtField As Double

        Private retributionField As Double

        Private retributionPctField As String

        Private adminTaxField As Double

        Private nonAdminTaxField As Double

        Private fixedAmountField As Double

        ''' <summary>
        ''' TotalAmount is assigned on its own and is not summed here from the charge, tax, admin,
        ''' maintenance or fixed amounts. A caller that changes one part must update TotalAmount
        ''' too.
        ''' </summary>
        Private totalAmountField As Double

        Private utilitySeqNoField As String

        Private meterNoField As String

        Private meterMaxField As Double

        Private rateTypeField As String

        Private sellingLWBPField As Double

        Private sellingWBPField As Double

        Private pfField As Double

        Private kVAField As Double

        Private invGrpRefNoField As String

        Private invTypeField As String

        ''' <summary>
        ''' Order runs contiguously from 0 here to 50 at InvType. Appending a new property as 51
        ''' keeps every existing element's position, while inserting one in the middle means
        ''' renumbering the properties after it and so reordering the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CompanyId() As String
            Get
                Return Me.companyIdField
            End Get
            Set
                Me.companyIdField = value
                Me.RaisePropertyChanged("CompanyId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AgreementNo() As String
            Get
                Return Me.agreementNoField
            End Get
            Set
                Me.agreementNoField = value
                Me.RaisePropertyChanged("AgreementNo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Period() As String
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
                Me.RaisePropertyChanged("Period")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PropertyId() As String
            Get
                Return Me.propertyIdField
            End Get
            Set
                Me.propertyIdField = value
                Me.RaisePropertyChanged("PropertyId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PropertyName() As String
            Get
                Return Me.propertyNameField
            End Get
            Set
                Me.propertyNameField = value
                Me.RaisePropertyChanged("PropertyName")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Building() As String
            Get
                Return Me.buildingField
            End Get
            Set
                Me.buildingField = value
                Me.RaisePropertyChanged("Building")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property FloorId() As String
            Get
                Return Me.floorIdField
            End Get
            Set
                Me.floorIdField = value
                Me.RaisePropertyChanged("FloorId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property UnitId() As String
            Get
                Return Me.unitIdField
            End Get
            Set
                Me.unitIdField = value
                Me.RaisePropertyChanged("UnitId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property ShopName() As String
            Get
                Return Me.shopNameField
            End Get
            Set
                Me.shopNameField = value
                Me.RaisePropertyChanged("ShopName")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Customer() As String
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
                Me.RaisePropertyChanged("Customer")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property CustomerName() As String
            Get
                Return Me.customerNameField
            End Get
            Set
                Me.customerNameField = value
                Me.RaisePropertyChanged("CustomerName")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property SeqNo() As String
            Get
                Return Me.seqNoField
            End Get
            Set
                Me.seqNoField = value
                Me.RaisePropertyChanged("SeqNo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property UtilityType() As String
            Get
                Return Me.utilityTypeField
            End Get
            Set
                Me.utilityTypeField = value
                Me.RaisePropertyChanged("UtilityType")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property UtilityId() As String
            Get
                Return Me.utilityIdField
            End Get
            Set
                Me.utilityIdField = value
                Me.RaisePropertyChanged("UtilityId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property UtilityName() As String
            Get
                Return Me.utilityNameField
            End Get
            Set
                Me.utilityNameField = value
                Me.RaisePropertyChanged("UtilityName")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property StartDate() As String
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
                Me.RaisePropertyChanged("StartDate")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property EndDate() As String
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
                Me.RaisePropertyChanged("EndDate")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property ChargeAmt() As Double
            Get
                Return Me.chargeAmtField
            End Get
            Set
                Me.chargeAmtField = value
                Me.RaisePropertyChanged("ChargeAmt")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property ProfitAmt() As Double
            Get
                Return Me.profitAmtField
            End Get
            Set
                Me.profitAmtField = value
                Me.RaisePropertyChanged("ProfitAmt")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property TaxAmt() As Double
            Get
                Return Me.taxAmtField
            End Get
            Set
                Me.taxAmtField = value
                Me.RaisePropertyChanged("TaxAmt")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property Invoiced() As String
            Get
                Return Me.invoicedField
            End Get
            Set
                Me.invoicedField = value
                Me.RaisePropertyChanged("Invoiced")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property InvoiceNo() As String
            Get
                Return Me.invoiceNoField
            End Get
            Set
                Me.invoiceNoField = value
                Me.RaisePropertyChanged("InvoiceNo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property InvoiceSeq() As String
            Get
                Return Me.invoiceSeqField
            End Get
            Set
                Me.invoiceSeqField = value
                Me.RaisePropertyChanged("InvoiceSeq")
            End Set
        End Property

        ''' <summary>
        ''' The quantities are Doubles, so fractional readings such as 1234.5 are kept exactly as
        ''' assigned, with no rounding.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property StartQty() As Double
            Get
                Return Me.startQtyField
            End Get
            Set
                Me.startQtyField = value
                Me.RaisePropertyChanged("StartQty")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property EndQty() As Double
            Get
                Return Me.endQtyField
            End Get
            Set
                Me.endQtyField = value
                Me.RaisePropertyChanged("EndQty")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property Usage() As Double
            Get
                Return Me.usageField
            End Get
            Set
                Me.usageField = value
                Me.RaisePropertyChanged("Usage")
            End Set
        End Property

        ''' <summary>
        ''' The backing field starts with a lowercase w, but the element name follows the property
        ''' as written, WBPStartQty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property WBPStartQty() As Double
            Get
                Return Me.wBPStartQtyField
            End Get
            Set
                Me.wBPStartQtyField = value
                Me.RaisePropertyChanged("WBPStartQty")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property WBPEndQty() As Double
            Get
                Return Me.wBPEndQtyField
            End Get
            Set
                Me.wBPEndQtyField = value
                Me.RaisePropertyChanged("WBPEndQty")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property UsageWBP() As Double
            Get
                Return Me.usageWBPField
            End Get
            Set
                Me.usageWBPField = value
                Me.RaisePropertyChanged("UsageWBP")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property StandingAmt() As Double
            Get
                Return Me.standingAmtField
            End Get
            Set
                Me.standingAmtField = value
                Me.RaisePropertyChanged("StandingAmt")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property ConsumptionAmount() As Double
            Get
                Return Me.consumptionAmountField
            End Get
            Set
                Me.consumptionAmountField = value
                Me.RaisePropertyChanged("ConsumptionAmount")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property ConsumptionAmtWBP() As Double
            Get
                Return Me.consumptionAmtWBPField
            End Get
            Set
                Me.consumptionAmtWBPField = value
                Me.RaisePropertyChanged("ConsumptionAmtWBP")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property AdminPct() As String
            Get
                Return Me.adminPctField
            End Get
            Set
                Me.adminPctField = value
                Me.RaisePropertyChanged("AdminPct")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
        Public Property AdminAmt() As Double
            Get
                Return Me.adminAmtField
            End Get
            Set
                Me.adminAmtField = value
                Me.RaisePropertyChanged("AdminAmt")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
        Public Property MaintenanceAmt() As Double
            Get
                Return Me.maintenanceAmtField
            End Get
            Set
                Me.maintenanceAmtField = value
                Me.RaisePropertyChanged("MaintenanceAmt")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
        Public Property Retribution() As Double
            Get
                Return Me.retributionField
            End Get
            Set
                Me.retributionField = value
                Me.RaisePropertyChanged("Retribution")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
        Public Property RetributionPct() As String
            Get
                Return Me.retributionPctField
            End Get
            Set
                Me.retributionPctField = value
                Me.RaisePropertyChanged("RetributionPct")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
        Public Property AdminTax() As Double
            Get
                Return Me.adminTaxField
            End Get
            Set
                Me.adminTaxField = value
                Me.RaisePropertyChanged("AdminTax")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=38)>  _
        Public Property NonAdminTax() As Double
            Get
                Return Me.nonAdminTaxField
            End Get
            Set
                Me.nonAdminTaxField = value
                Me.RaisePropertyChanged("NonAdminTax")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=39)>  _
        Public Property FixedAmount() As Double
            Get
                Return Me.fixedAmountField
            End Get
            Set
                Me.fixedAmountField = value
                Me.RaisePropertyChanged("FixedAmount")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=40)>  _
        Public Property TotalAmount() As Double
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
                Me.RaisePropertyChanged("TotalAmount")
            End Set
        End Property

        ''' <summary>
        ''' UtilitySeqNo is a separate string from SeqNo at Order 11. The two serialize as distinct
        ''' elements and are never compared or synchronized here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=41)>  _
        Public Property UtilitySeqNo() As String
            Get
                Return Me.utilitySeqNoField
            End Get
            Set
                Me.utilitySeqNoField = value
                Me.RaisePropertyChanged("UtilitySeqNo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=42)>  _
        Public Property MeterNo() As String
            Get
                Return Me.meterNoField
            End Get
            Set
                Me.meterNoField = value
                Me.RaisePropertyChanged("MeterNo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=43)>  _
        Public Property MeterMax() As Double
            Get
                Return Me.meterMaxField
            End Get
            Set
                Me.meterMaxField = value
                Me.RaisePropertyChanged("MeterMax")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=44)>  _
        Public Property RateType() As String
            Get
                Return Me.rateTypeField
            End Get
            Set
                Me.rateTypeField = value
                Me.RaisePropertyChanged("RateType")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=45)>  _
        Public Property SellingLWBP() As Double
            Get
                Return Me.sellingLWBPField
            End Get
            Set
                Me.sellingLWBPField = value
                Me.RaisePropertyChanged("SellingLWBP")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=46)>  _
        Public Property SellingWBP() As Double
            Get
                Return Me.sellingWBPField
            End Get
            Set
                Me.sellingWBPField = value
                Me.RaisePropertyChanged("SellingWBP")
            End Set
        End Property

        ''' <summary>
        ''' The element names PF and KVA are the property names exactly as written. Changing their
        ''' capitalization changes the elements they map to.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=47)>  _
        Public Property PF() As Double
            Get
                Return Me.pfField
            End Get
            Set
                Me.pfField = value
                Me.RaisePropertyChanged("PF")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=48)>  _
        Public Property KVA() As Double
            Get
                Return Me.kVAField
            End Get
            Set
                Me.kVAField = value
                Me.RaisePropertyChanged("KVA")
            End Set
        End Property

        ''' <summary>
        ''' InvGrpRefNo here differs in case from AllocDTO's InvGrpRefno. Each class reads and
        ''' writes only its own spelling, so matching records between them is left to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=49)>  _
        Public Property InvGrpRefNo() As String
            Get
                Return Me.invGrpRefNoField
            End Get
            Set
                Me.invGrpRefNoField = value
                Me.RaisePropertyChanged("InvGrpRefNo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=50)>  _
        Public Property InvType() As String
            Get
                Return Me.invTypeField
            End Get
            Set
                Me.invTypeField = value
                Me.RaisePropertyChanged("InvType")
            End Set
        End Property

        ''' <summary>
        ''' The event works the same way as in the other classes. Listeners receive one notification
        ''' per assignment, named after the property that was set.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each of the 51 setters passes its own property name here. A mistyped literal in any
        ''' setter notifies under a wrong name without any error being raised.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds one payment entry as five string properties, Order 0 through 4. BankPayUrl is kept as
    ''' text with no parsing or validation, so any string is accepted and serialized as given.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PaymentGatewayDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private companyIdField As String

        ''' <summary>
        ''' PayId and BankPayId are independent strings. No lookup or consistency check links them
        ''' in this class.
        ''' </summary>
        Private payIdField As String

        Private bankPayIdField As String

        Private bankPayNmField As String

        Private bankPayUrlField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CompanyId() As String
            Get
                Return Me.companyIdField
            End Get
            Set
                Me.companyIdField = value
                Me.RaisePropertyChanged("CompanyId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PayId() As String
            Get
                Return Me.payIdField
            End Get
            Set
                Me.payIdField = value
                Me.RaisePropertyChanged("PayId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property BankPayId() As String
            Get
                Return Me.bankPayIdField
            End Get
            Set
                Me.bankPayIdField = value
                Me.RaisePropertyChanged("BankPayId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property BankPayNm() As String
            Get
                Return Me.bankPayNmField
            End Get
            Set
                Me.bankPayNmField = value
                Me.RaisePropertyChanged("BankPayNm")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property BankPayUrl() As String
            Get
                Return Me.bankPayUrlField
            End Get
            Set
                Me.bankPayUrlField = value
                Me.RaisePropertyChanged("BankPayUrl")
            End Set
        End Property

        ''' <summary>
        ''' With no subscribers, RaiseEvent is skipped quietly, so these objects can be filled and
        ''' serialized without any listener attached.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Shares the behavior of the other classes' RaisePropertyChanged: it notifies on every
        ''' assignment without checking whether the value changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
