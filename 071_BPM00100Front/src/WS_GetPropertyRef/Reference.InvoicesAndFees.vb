' Declares three data classes whose public properties map one to one onto XML elements, so
' XmlSerializer can turn service messages into objects and back. Each property keeps its value in
' a private backing field. Each setter writes that field and then raises PropertyChanged with the
' property's own name, which lets bound views refresh. The three classes share no state and do not
' refer to each other; each has its own event and its own RaisePropertyChanged helper. With Option
' Strict On, callers must convert explicitly when moving numbers between the Double, Decimal and
' Integer properties these classes mix.
Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.ServiceModel
Imports System.Xml.Serialization


Namespace WS_GetPropertyRef
    
    ''' <summary>
    ''' Holds one record of 58 elements, written in ascending Order from 0 (CompanyId) to 57
    ''' (DeductionalAmount). Order is set on every property, and XmlSerializer requires it on all
    ''' element members once it is used on one. A property added later therefore needs its own
    ''' unique Order value, normally 58, unless the service's element sequence places it elsewhere.
    ''' The XmlType namespace sets this type's XML namespace and should change only together with
    ''' the service contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class InvoiceDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' String fields start as Nothing and are left out of the XML while still Nothing. Every
        ''' numeric field starts at zero and is always written, so a zero read back cannot be told
        ''' apart from an element that was absent.
        ''' </summary>
        Private companyIdField As String
        
        Private deptCdField As String
        
        Private trTypField As String
        
        Private strTypField As String
        
        Private refNoField As String
        
        Private invPeriodField As String
        
        Private refDateField As String
        
        Private agreNoField As String
        
        Private unitField As String
        
        Private propertyIdField As String
        
        Private propertyNameField As String
        
        Private buildingIdField As String
        
        Private bulidingNameField As String
        
        Private tenantIdField As String
        
        Private tenantNameField As String
        
        Private unitName1Field As String
        
        Private unitName2Field As String
        
        Private descriptionField As String
        
        Private currencyField As String
        
        Private invGroupField As String
        
        Private invGroupNameField As String
        
        Private invGroupNoField As String
        
        Private dueDateField As String
        
        ''' <summary>
        ''' The Double fields (additionAmount, totalAmount, remainingAmount, penaltyAmount,
        ''' invoiceAmountAndPenalty) use binary floating point, unlike the Decimal amounts further
        ''' down. For example, 0.1 + 0.2 held in a Double is 0.30000000000000004, not exactly 0.3,
        ''' so exact equality tests on these sums can fail.
        ''' </summary>
        Private additionAmountField As Double
        
        Private totalAmountField As Double
        
        Private remainingAmountField As Double
        
        Private paymentStatusField As String
        
        Private paymentNoField As String
        
        Private paymentDateField As String
        
        Private paymentChannelField As String
        
        Private unitIdField As String
        
        ''' <summary>
        ''' LateDays is an Integer, so an XML value with a fraction, or one above 2,147,483,647,
        ''' cannot be read into it and makes deserialization fail.
        ''' </summary>
        Private lateDaysField As Integer
        
        Private penaltyAmountField As Double
        
        Private startDateField As String
        
        Private invoiceAmountAndPenaltyField As Double
        
        Private vaNoField As String
        
        Private cateFlagField As String
        
        Private deletedField As String
        
        Private cvaCodeField As String
        
        Private cexpiredDatetimeField As String
        
        ''' <summary>
        ''' From here the fee and total amounts are Decimal, which keeps base-10 values such as 0.1
        ''' exact. Decimal widens to Double implicitly, but under Option Strict On a Double needs
        ''' CDec before it can be stored in one of these.
        ''' </summary>
        Private npaymentGatewayFeeField As Decimal
        
        Private nadminFeeField As Decimal
        
        Private ncompanyFeeField As Decimal
        
        Private cexpiredVaTimeField As String
        
        Private ntotal_AmountField As Decimal
        
        Private ccharging_TypeField As String
        
        Private ntotal_Payment_AmountField As Decimal
        
        Private ntotal_Payment_Penalty_AmountField As Decimal
        
        Private ntotal_Tenant_Admin_FeeField As Decimal
        
        ''' <summary>
        ''' This Integer sits among Decimal fees, so storing a Decimal in it needs CInt under Option
        ''' Strict On. CInt rounds halves to even: CInt(2.5D) gives 2 and CInt(3.5D) gives 4.
        ''' </summary>
        Private ltenant_Admin_FeeField As Integer
        
        ''' <summary>
        ''' PGStatus, PGUrl and IncludePenalty are plain strings. No validation or parsing happens
        ''' in this class, so whatever text is assigned or received is stored as it is.
        ''' </summary>
        Private pGStatusField As String
        
        Private pGUrlField As String
        
        Private includePenaltyField As String
        
        Private grossAmountField As Decimal
        
        Private discAmuntField As Decimal
        
        Private taxAmountField As Decimal
        
        Private additionalAmountField As Decimal
        
        Private deductionalAmountField As Decimal
        
        ''' <summary>
        ''' Every property has the same shape: the getter returns the backing field, and the setter
        ''' stores the new value and then raises PropertyChanged. The XML element name is the
        ''' property name itself, because the attribute sets only Order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CompanyId() As String
            Get
                Return Me.companyIdField
            End Get
            Set
                Me.companyIdField = value
                ' The name passed here is a string literal, so renaming the property without
                ' updating it would leave bound controls listening for a name that is never
                ' raised. The event fires on every assignment, even when the new value equals the
                ' old one.
                Me.RaisePropertyChanged("CompanyId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property DeptCd() As String
            Get
                Return Me.deptCdField
            End Get
            Set
                Me.deptCdField = value
                Me.RaisePropertyChanged("DeptCd")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property TrTyp() As String
            Get
                Return Me.trTypField
            End Get
            Set
                Me.trTypField = value
                Me.RaisePropertyChanged("TrTyp")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property StrTyp() As String
            Get
                Return Me.strTypField
            End Get
            Set
                Me.strTypField = value
                Me.RaisePropertyChanged("StrTyp")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property RefNo() As String
            Get
                Return Me.refNoField
            End Get
            Set
                Me.refNoField = value
                Me.RaisePropertyChanged("RefNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property InvPeriod() As String
            Get
                Return Me.invPeriodField
            End Get
            Set
                Me.invPeriodField = value
                Me.RaisePropertyChanged("InvPeriod")
            End Set
        End Property
        
        ''' <summary>
        ''' RefDate, like DueDate, PaymentDate, StartDate and CexpiredDatetime, is kept as text. No
        ''' date parsing or range check happens here, so callers that need a DateTime must parse it
        ''' themselves and handle Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property RefDate() As String
            Get
                Return Me.refDateField
            End Get
            Set
                Me.refDateField = value
                Me.RaisePropertyChanged("RefDate")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property AgreNo() As String
            Get
                Return Me.agreNoField
            End Get
            Set
                Me.agreNoField = value
                Me.RaisePropertyChanged("AgreNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Unit() As String
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
                Me.RaisePropertyChanged("Unit")
            End Set
        End Property
        
        ''' <summary>
        ''' PropertyId, BuildingId, TenantId, UnitId, VaNo and CvaCode are strings, so leading zeros
        ''' and letters survive a round trip: "007" stays "007" rather than becoming 7.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property PropertyId() As String
            Get
                Return Me.propertyIdField
            End Get
            Set
                Me.propertyIdField = value
                Me.RaisePropertyChanged("PropertyId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property PropertyName() As String
            Get
                Return Me.propertyNameField
            End Get
            Set
                Me.propertyNameField = value
                Me.RaisePropertyChanged("PropertyName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property BuildingId() As String
            Get
                Return Me.buildingIdField
            End Get
            Set
                Me.buildingIdField = value
                Me.RaisePropertyChanged("BuildingId")
            End Set
        End Property
        
        ''' <summary>
        ''' The element is named BulidingName exactly as the property is spelled. Renaming this
        ''' property would change the XML element name, and it would no longer match the element the
        ''' service uses.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property BulidingName() As String
            Get
                Return Me.bulidingNameField
            End Get
            Set
                Me.bulidingNameField = value
                Me.RaisePropertyChanged("BulidingName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property TenantId() As String
            Get
                Return Me.tenantIdField
            End Get
            Set
                Me.tenantIdField = value
                Me.RaisePropertyChanged("TenantId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property TenantName() As String
            Get
                Return Me.tenantNameField
            End Get
            Set
                Me.tenantNameField = value
                Me.RaisePropertyChanged("TenantName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property UnitName1() As String
            Get
                Return Me.unitName1Field
            End Get
            Set
                Me.unitName1Field = value
                Me.RaisePropertyChanged("UnitName1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property UnitName2() As String
            Get
                Return Me.unitName2Field
            End Get
            Set
                Me.unitName2Field = value
                Me.RaisePropertyChanged("UnitName2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
                Me.RaisePropertyChanged("Description")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
                Me.RaisePropertyChanged("Currency")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property InvGroup() As String
            Get
                Return Me.invGroupField
            End Get
            Set
                Me.invGroupField = value
                Me.RaisePropertyChanged("InvGroup")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property InvGroupName() As String
            Get
                Return Me.invGroupNameField
            End Get
            Set
                Me.invGroupNameField = value
                Me.RaisePropertyChanged("InvGroupName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property InvGroupNo() As String
            Get
                Return Me.invGroupNoField
            End Get
            Set
                Me.invGroupNoField = value
                Me.RaisePropertyChanged("InvGroupNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property DueDate() As String
            Get
                Return Me.dueDateField
            End Get
            Set
                Me.dueDateField = value
                Me.RaisePropertyChanged("DueDate")
            End Set
        End Property
        
        ''' <summary>
        ''' AdditionAmount (Order 23, Double) and AdditionalAmount (Order 56, Decimal) are separate
        ''' elements with separate fields; setting one leaves the other unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property AdditionAmount() As Double
            Get
                Return Me.additionAmountField
            End Get
            Set
                Me.additionAmountField = value
                Me.RaisePropertyChanged("AdditionAmount")
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing in this class derives TotalAmount, RemainingAmount or InvoiceAmountAndPenalty
        ''' from other amounts. Each amount is stored independently as assigned or received, so
        ''' keeping them consistent is up to the code that fills them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property TotalAmount() As Double
            Get
                Return Me.totalAmountField
            End Get
            Set
                Me.totalAmountField = value
                Me.RaisePropertyChanged("TotalAmount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property RemainingAmount() As Double
            Get
                Return Me.remainingAmountField
            End Get
            Set
                Me.remainingAmountField = value
                Me.RaisePropertyChanged("RemainingAmount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property PaymentStatus() As String
            Get
                Return Me.paymentStatusField
            End Get
            Set
                Me.paymentStatusField = value
                Me.RaisePropertyChanged("PaymentStatus")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property PaymentNo() As String
            Get
                Return Me.paymentNoField
            End Get
            Set
                Me.paymentNoField = value
                Me.RaisePropertyChanged("PaymentNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property PaymentDate() As String
            Get
                Return Me.paymentDateField
            End Get
            Set
                Me.paymentDateField = value
                Me.RaisePropertyChanged("PaymentDate")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property PaymentChannel() As String
            Get
                Return Me.paymentChannelField
            End Get
            Set
                Me.paymentChannelField = value
                Me.RaisePropertyChanged("PaymentChannel")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property UnitId() As String
            Get
                Return Me.unitIdField
            End Get
            Set
                Me.unitIdField = value
                Me.RaisePropertyChanged("UnitId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property LateDays() As Integer
            Get
                Return Me.lateDaysField
            End Get
            Set
                Me.lateDaysField = value
                Me.RaisePropertyChanged("LateDays")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property PenaltyAmount() As Double
            Get
                Return Me.penaltyAmountField
            End Get
            Set
                Me.penaltyAmountField = value
                Me.RaisePropertyChanged("PenaltyAmount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
        Public Property StartDate() As String
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
                Me.RaisePropertyChanged("StartDate")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
        Public Property InvoiceAmountAndPenalty() As Double
            Get
                Return Me.invoiceAmountAndPenaltyField
            End Get
            Set
                Me.invoiceAmountAndPenaltyField = value
                Me.RaisePropertyChanged("InvoiceAmountAndPenalty")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
        Public Property VaNo() As String
            Get
                Return Me.vaNoField
            End Get
            Set
                Me.vaNoField = value
                Me.RaisePropertyChanged("VaNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
        Public Property CateFlag() As String
            Get
                Return Me.cateFlagField
            End Get
            Set
                Me.cateFlagField = value
                Me.RaisePropertyChanged("CateFlag")
            End Set
        End Property
        
        ''' <summary>
        ''' Deleted is a String, not a Boolean, so any flag text is kept as it is. Converting it
        ''' with CBool throws InvalidCastException for text that is not True, False or a number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
        Public Property Deleted() As String
            Get
                Return Me.deletedField
            End Get
            Set
                Me.deletedField = value
                Me.RaisePropertyChanged("Deleted")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=38)>  _
        Public Property CvaCode() As String
            Get
                Return Me.cvaCodeField
            End Get
            Set
                Me.cvaCodeField = value
                Me.RaisePropertyChanged("CvaCode")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=39)>  _
        Public Property CexpiredDatetime() As String
            Get
                Return Me.cexpiredDatetimeField
            End Get
            Set
                Me.cexpiredDatetimeField = value
                Me.RaisePropertyChanged("CexpiredDatetime")
            End Set
        End Property
        
        ''' <summary>
        ''' FeeDTO has underscored counterparts (Npayment_Gateway_Fee, Ncompany_Fee) that serialize
        ''' to different element names. The elements of one class therefore never fill the other
        ''' class's properties.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=40)>  _
        Public Property NpaymentGatewayFee() As Decimal
            Get
                Return Me.npaymentGatewayFeeField
            End Get
            Set
                Me.npaymentGatewayFeeField = value
                Me.RaisePropertyChanged("NpaymentGatewayFee")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=41)>  _
        Public Property NadminFee() As Decimal
            Get
                Return Me.nadminFeeField
            End Get
            Set
                Me.nadminFeeField = value
                Me.RaisePropertyChanged("NadminFee")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=42)>  _
        Public Property NcompanyFee() As Decimal
            Get
                Return Me.ncompanyFeeField
            End Get
            Set
                Me.ncompanyFeeField = value
                Me.RaisePropertyChanged("NcompanyFee")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=43)>  _
        Public Property CexpiredVaTime() As String
            Get
                Return Me.cexpiredVaTimeField
            End Get
            Set
                Me.cexpiredVaTimeField = value
                Me.RaisePropertyChanged("CexpiredVaTime")
            End Set
        End Property
        
        ''' <summary>
        ''' Ntotal_Amount (Decimal, Order 44) and TotalAmount (Double, Order 24) are distinct
        ''' elements. Copying TotalAmount into Ntotal_Amount needs CDec; for example CDec(1250.75)
        ''' stores 1250.75D.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=44)>  _
        Public Property Ntotal_Amount() As Decimal
            Get
                Return Me.ntotal_AmountField
            End Get
            Set
                Me.ntotal_AmountField = value
                Me.RaisePropertyChanged("Ntotal_Amount")
            End Set
        End Property
        
        ''' <summary>
        ''' Ccharging_Type has the same name and String type as the FeeDTO property, so a value
        ''' moves between them with a plain assignment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=45)>  _
        Public Property Ccharging_Type() As String
            Get
                Return Me.ccharging_TypeField
            End Get
            Set
                Me.ccharging_TypeField = value
                Me.RaisePropertyChanged("Ccharging_Type")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=46)>  _
        Public Property Ntotal_Payment_Amount() As Decimal
            Get
                Return Me.ntotal_Payment_AmountField
            End Get
            Set
                Me.ntotal_Payment_AmountField = value
                Me.RaisePropertyChanged("Ntotal_Payment_Amount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=47)>  _
        Public Property Ntotal_Payment_Penalty_Amount() As Decimal
            Get
                Return Me.ntotal_Payment_Penalty_AmountField
            End Get
            Set
                Me.ntotal_Payment_Penalty_AmountField = value
                Me.RaisePropertyChanged("Ntotal_Payment_Penalty_Amount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=48)>  _
        Public Property Ntotal_Tenant_Admin_Fee() As Decimal
            Get
                Return Me.ntotal_Tenant_Admin_FeeField
            End Get
            Set
                Me.ntotal_Tenant_Admin_FeeField = value
                Me.RaisePropertyChanged("Ntotal_Tenant_Admin_Fee")
            End Set
        End Property
        
        ''' <summary>
        ''' This property shares its name and Integer type with FeeDTO.Ltenant_Admin_Fee, so values
        ''' copy between them without conversion. An absent element leaves it at 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=49)>  _
        Public Property Ltenant_Admin_Fee() As Integer
            Get
                Return Me.ltenant_Admin_FeeField
            End Get
            Set
                Me.ltenant_Admin_FeeField = value
                Me.RaisePropertyChanged("Ltenant_Admin_Fee")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=50)>  _
        Public Property PGStatus() As String
            Get
                Return Me.pGStatusField
            End Get
            Set
                Me.pGStatusField = value
                Me.RaisePropertyChanged("PGStatus")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=51)>  _
        Public Property PGUrl() As String
            Get
                Return Me.pGUrlField
            End Get
            Set
                Me.pGUrlField = value
                Me.RaisePropertyChanged("PGUrl")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=52)>  _
        Public Property IncludePenalty() As String
            Get
                Return Me.includePenaltyField
            End Get
            Set
                Me.includePenaltyField = value
                Me.RaisePropertyChanged("IncludePenalty")
            End Set
        End Property
        
        ''' <summary>
        ''' GrossAmount, DiscAmunt, TaxAmount, AdditionalAmount and DeductionalAmount take the last
        ''' five Order slots, 53 to 57. Placing a new element between existing ones means shifting
        ''' the Order values after it, since each number must be unique within the class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=53)>  _
        Public Property GrossAmount() As Decimal
            Get
                Return Me.grossAmountField
            End Get
            Set
                Me.grossAmountField = value
                Me.RaisePropertyChanged("GrossAmount")
            End Set
        End Property
        
        ''' <summary>
        ''' As with BulidingName, the XML element takes the property name as spelled, DiscAmunt, so
        ''' a rename changes what is read and written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=54)>  _
        Public Property DiscAmunt() As Decimal
            Get
                Return Me.discAmuntField
            End Get
            Set
                Me.discAmuntField = value
                Me.RaisePropertyChanged("DiscAmunt")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=55)>  _
        Public Property TaxAmount() As Decimal
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
                Me.RaisePropertyChanged("TaxAmount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=56)>  _
        Public Property AdditionalAmount() As Decimal
            Get
                Return Me.additionalAmountField
            End Get
            Set
                Me.additionalAmountField = value
                Me.RaisePropertyChanged("AdditionalAmount")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=57)>  _
        Public Property DeductionalAmount() As Decimal
            Get
                Return Me.deductionalAmountField
            End Get
            Set
                Me.deductionalAmountField = value
                Me.RaisePropertyChanged("DeductionalAmount")
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously inside the setter that raises this event. A handler that
        ''' throws makes the assignment appear to fail, even though the field has already been
        ''' updated.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaisePropertyChanged is Protected, so derived classes can raise the event for their own
        ''' properties. RaiseEvent does nothing when no handler is attached, so objects filled by
        ''' XmlSerializer before any subscription simply store their values.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Me is passed as sender so a handler watching several objects can tell which one
            ' changed. A new event-args object is created on each call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds seven values in Order 0 to 6, built on the same pattern as InvoiceDTO but with no
    ''' inheritance between them. It has its own event, so subscribing to an InvoiceDTO reports no
    ''' FeeDTO changes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class FeeDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Cco_Id is stored as plain text; nothing here checks it or links it to any InvoiceDTO
        ''' value.
        ''' </summary>
        Private cco_IdField As String
        
        ''' <summary>
        ''' Ntenant_Admin_Fee is Decimal while Ltenant_Admin_Fee below is Integer. Moving a value
        ''' from the first to the second needs CInt and rounds halves to even, so 2500.5D becomes
        ''' 2500 and 2501.5D becomes 2502.
        ''' </summary>
        Private ntenant_Admin_FeeField As Decimal
        
        Private npayment_Gateway_FeeField As Decimal
        
        Private ncompany_FeeField As Decimal
        
        Private cexpired_va_TimeField As String
        
        Private ltenant_Admin_FeeField As Integer
        
        Private ccharging_TypeField As String
        
        ''' <summary>
        ''' Setters here follow InvoiceDTO's: the field is written first, then PropertyChanged fires
        ''' with a literal name, which has to change with any rename of the property.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Cco_Id() As String
            Get
                Return Me.cco_IdField
            End Get
            Set
                Me.cco_IdField = value
                Me.RaisePropertyChanged("Cco_Id")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Ntenant_Admin_Fee() As Decimal
            Get
                Return Me.ntenant_Admin_FeeField
            End Get
            Set
                Me.ntenant_Admin_FeeField = value
                Me.RaisePropertyChanged("Ntenant_Admin_Fee")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Npayment_Gateway_Fee() As Decimal
            Get
                Return Me.npayment_Gateway_FeeField
            End Get
            Set
                Me.npayment_Gateway_FeeField = value
                Me.RaisePropertyChanged("Npayment_Gateway_Fee")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Ncompany_Fee() As Decimal
            Get
                Return Me.ncompany_FeeField
            End Get
            Set
                Me.ncompany_FeeField = value
                Me.RaisePropertyChanged("Ncompany_Fee")
            End Set
        End Property
        
        ''' <summary>
        ''' Cexpired_va_Time serializes under this exact element name, which differs from
        ''' InvoiceDTO's CexpiredVaTime, so the two classes are not filled from the same element.
        ''' Both are strings, so copying one to the other needs no conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Cexpired_va_Time() As String
            Get
                Return Me.cexpired_va_TimeField
            End Get
            Set
                Me.cexpired_va_TimeField = value
                Me.RaisePropertyChanged("Cexpired_va_Time")
            End Set
        End Property
        
        ''' <summary>
        ''' Integer, like the InvoiceDTO property of the same name. Text with a fraction in this
        ''' element makes deserialization fail rather than round.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Ltenant_Admin_Fee() As Integer
            Get
                Return Me.ltenant_Admin_FeeField
            End Get
            Set
                Me.ltenant_Admin_FeeField = value
                Me.RaisePropertyChanged("Ltenant_Admin_Fee")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Ccharging_Type() As String
            Get
                Return Me.ccharging_TypeField
            End Get
            Set
                Me.ccharging_TypeField = value
                Me.RaisePropertyChanged("Ccharging_Type")
            End Set
        End Property
        
        ''' <summary>
        ''' This event is declared like InvoiceDTO's but is a separate member. Each FeeDTO instance
        ''' keeps its own handler list.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Only this class and classes derived from it can call this helper, so outside code
        ''' changes are reported only through the property setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds twelve text values in Order 0 to 11. Every property is a String, so there are no
    ''' numeric defaults, and a fresh instance with nothing set serializes as an element with no
    ''' child elements at all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class PreventiveDetailDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' CompanyId and Description here are separate from the same-named InvoiceDTO properties.
        ''' They belong to a different XML type, so each class reads only its own elements.
        ''' </summary>
        Private companyIdField As String
        
        Private assetCodeField As String
        
        ''' <summary>
        ''' The element name is EmployeedId as spelled, next to EmployeeName. Renaming either
        ''' property changes which XML element is read or written.
        ''' </summary>
        Private employeedIdField As String
        
        Private employeeNameField As String
        
        ''' <summary>
        ''' TaskDate and StartTime are text, so no date or time parsing or checking happens here,
        ''' and Nothing is possible when the element is absent.
        ''' </summary>
        Private taskDateField As String
        
        ''' <summary>
        ''' SeqNo is text, so sorting by it compares strings: "10" sorts before "9" unless the
        ''' caller converts to a number first.
        ''' </summary>
        Private seqNoField As String
        
        Private taskNameField As String
        
        Private descriptionField As String
        
        Private priorityField As String
        
        Private startTimeField As String
        
        ''' <summary>
        ''' CallNo and CallStatus are stored as received; this class neither ties a status to a call
        ''' number nor checks either value.
        ''' </summary>
        Private callNoField As String
        
        Private callStatusField As String
        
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
        Public Property AssetCode() As String
            Get
                Return Me.assetCodeField
            End Get
            Set
                Me.assetCodeField = value
                Me.RaisePropertyChanged("AssetCode")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property EmployeedId() As String
            Get
                Return Me.employeedIdField
            End Get
            Set
                Me.employeedIdField = value
                Me.RaisePropertyChanged("EmployeedId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property EmployeeName() As String
            Get
                Return Me.employeeNameField
            End Get
            Set
                Me.employeeNameField = value
                Me.RaisePropertyChanged("EmployeeName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property TaskDate() As String
            Get
                Return Me.taskDateField
            End Get
            Set
                Me.taskDateField = value
                Me.RaisePropertyChanged("TaskDate")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property SeqNo() As String
            Get
                Return Me.seqNoField
            End Get
            Set
                Me.seqNoField = value
                Me.RaisePropertyChanged("SeqNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property TaskName() As String
            Get
                Return Me.taskNameField
            End Get
            Set
                Me.taskNameField = value
                Me.RaisePropertyChanged("TaskName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
                Me.RaisePropertyChanged("Description")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Priority() As String
            Get
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
                Me.RaisePropertyChanged("Priority")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property StartTime() As String
            Get
                Return Me.startTimeField
            End Get
            Set
                Me.startTimeField = value
                Me.RaisePropertyChanged("StartTime")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property CallNo() As String
            Get
                Return Me.callNoField
            End Get
            Set
                Me.callNoField = value
                Me.RaisePropertyChanged("CallNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property CallStatus() As String
            Get
                Return Me.callStatusField
            End Get
            Set
                Me.callStatusField = value
                Me.RaisePropertyChanged("CallStatus")
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from every setter of this class with the property's name. It fires during
        ''' XmlSerializer reads too, although nothing is usually subscribed yet at that point.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaisePropertyChanged is the same helper as in the other two classes. A Nothing or
        ''' mistyped name is passed through to handlers unchecked, so the literals in the setters
        ''' must match the property names.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
