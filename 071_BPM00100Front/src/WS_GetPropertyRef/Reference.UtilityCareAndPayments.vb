' Defines plain data carriers exchanged with a web service through XML serialization: a
' utility-customer record, call types, priorities, caller categories and two payment shapes. Every
' class follows one pattern: a private backing field per value, a public property whose setter
' stores the value and then raises PropertyChanged, and an explicit element order for the
' serializer. The classes hold no logic, validation or shared state. The serializer fills them
' through their setters when a response is read, and reads their getters when a request is
' written. Because every setter raises the event, UI bindings refresh whenever a value changes.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    ''' <summary>
    ''' Holds one customer's utility record: location and customer identifiers, a customer name, a
    ''' utility type, sequence and utility numbers, two decimal meter readings, three image strings
    ''' and three flag strings. The XML type name comes from the class name and each element name
    ''' comes from its property name. Renaming either changes what is sent and what is expected
    ''' back.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UtilityCustDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The identifier fields are plain strings, so no length or format check happens here. A
        ''' value the service rejects passes through unchanged.
        ''' </summary>
        Private coIdField As String
        
        Private propIdField As String
        
        Private bldIdField As String
        
        Private flrIdField As String
        
        Private unitIdField As String
        
        Private aUnitIdField As String
        
        Private custIdField As String
        
        Private custNmField As String
        
        Private utyTypField As String
        
        Private seqNoField As String
        
        Private utyNoField As String
        
        ''' <summary>
        ''' Decimal fields start at 0 and are never null. An unset meter reading is serialized as 0
        ''' and looks the same as a real reading of zero.
        ''' </summary>
        Private meterEnd1Field As Decimal
        
        Private meterEnd2Field As Decimal
        
        ''' <summary>
        ''' The image values are stored and sent as opaque strings; nothing in this class reads or
        ''' checks their content.
        ''' </summary>
        Private imgMeter1Field As String
        
        Private imgMeter2Field As String
        
        Private imgMeter3Field As String
        
        ''' <summary>
        ''' The flags are strings, not Booleans, so any text is accepted and no set of allowed
        ''' values is enforced.
        ''' </summary>
        Private electFlField As String
        
        Private waterFlField As String
        
        Private gasFlField As String
        
        ''' <summary>
        ''' Order fixes element sequence 0 through 18 for both writing and reading. Once any member
        ''' carries Order, XmlSerializer requires every serialized member to carry it, so a new
        ''' property here needs its own Order value or the serializer throws when it builds the
        ''' type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                Return Me.coIdField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads CoId
                ' sees the new value rather than the old one.
                Me.coIdField = value
                ' The event fires on every set, even when the new value equals the old one.
                ' Deserialization runs through these setters, so reading a response raises one
                ' notification per element found.
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PropId() As String
            Get
                Return Me.propIdField
            End Get
            Set
                Me.propIdField = value
                Me.RaisePropertyChanged("PropId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property BldId() As String
            Get
                Return Me.bldIdField
            End Get
            Set
                Me.bldIdField = value
                Me.RaisePropertyChanged("BldId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property FlrId() As String
            Get
                Return Me.flrIdField
            End Get
            Set
                Me.flrIdField = value
                Me.RaisePropertyChanged("FlrId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property UnitId() As String
            Get
                Return Me.unitIdField
            End Get
            Set
                Me.unitIdField = value
                Me.RaisePropertyChanged("UnitId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property AUnitId() As String
            Get
                Return Me.aUnitIdField
            End Get
            Set
                Me.aUnitIdField = value
                Me.RaisePropertyChanged("AUnitId")
            End Set
        End Property
        
        ''' <summary>
        ''' A null string property produces no element on output, because the serializer omits null
        ''' references unless IsNullable is set. The receiving side then sees the element as absent
        ''' rather than empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property CustId() As String
            Get
                Return Me.custIdField
            End Get
            Set
                Me.custIdField = value
                Me.RaisePropertyChanged("CustId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property CustNm() As String
            Get
                Return Me.custNmField
            End Get
            Set
                Me.custNmField = value
                Me.RaisePropertyChanged("CustNm")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property UtyTyp() As String
            Get
                Return Me.utyTypField
            End Get
            Set
                Me.utyTypField = value
                Me.RaisePropertyChanged("UtyTyp")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property SeqNo() As String
            Get
                Return Me.seqNoField
            End Get
            Set
                Me.seqNoField = value
                Me.RaisePropertyChanged("SeqNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property UtyNo() As String
            Get
                Return Me.utyNoField
            End Get
            Set
                Me.utyNoField = value
                Me.RaisePropertyChanged("UtyNo")
            End Set
        End Property
        
        ''' <summary>
        ''' MeterEnd1 is a value type, so its element is always written, and 0 is sent when nothing
        ''' was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property MeterEnd1() As Decimal
            Get
                Return Me.meterEnd1Field
            End Get
            Set
                Me.meterEnd1Field = value
                Me.RaisePropertyChanged("MeterEnd1")
            End Set
        End Property
        
        ''' <summary>
        ''' MeterEnd2 follows the same rules as MeterEnd1 and sits at position 12 in the element
        ''' sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property MeterEnd2() As Decimal
            Get
                Return Me.meterEnd2Field
            End Get
            Set
                Me.meterEnd2Field = value
                Me.RaisePropertyChanged("MeterEnd2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property ImgMeter1() As String
            Get
                Return Me.imgMeter1Field
            End Get
            Set
                Me.imgMeter1Field = value
                Me.RaisePropertyChanged("ImgMeter1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property ImgMeter2() As String
            Get
                Return Me.imgMeter2Field
            End Get
            Set
                Me.imgMeter2Field = value
                Me.RaisePropertyChanged("ImgMeter2")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property ImgMeter3() As String
            Get
                Return Me.imgMeter3Field
            End Get
            Set
                Me.imgMeter3Field = value
                Me.RaisePropertyChanged("ImgMeter3")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property ElectFl() As String
            Get
                Return Me.electFlField
            End Get
            Set
                Me.electFlField = value
                Me.RaisePropertyChanged("ElectFl")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property WaterFl() As String
            Get
                Return Me.waterFlField
            End Get
            Set
                Me.waterFlField = value
                Me.RaisePropertyChanged("WaterFl")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property GasFl() As String
            Get
                Return Me.gasFlField
            End Get
            Set
                Me.gasFlField = value
                Me.RaisePropertyChanged("GasFl")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements the INotifyPropertyChanged event so that binding frameworks can subscribe to
        ''' changes on any property of this object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that a derived class can raise notifications for properties it adds. The
        ''' string passed must match a property name exactly, or listeners that filter by name will
        ''' ignore it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so objects created purely for
            ' serialization need no subscribers.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes one call type: a company identifier, a call type identifier and name, and a
    ''' service-level allowance split into days, hours and minutes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CallTypeDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ComapnyId is spelled this way in the property, so the XML element uses this exact
        ''' spelling. Correcting it would change the element name the service matches on.
        ''' </summary>
        Private comapnyIdField As String
        
        Private callTypeIdField As String
        
        Private callTypeNmField As String
        
        ''' <summary>
        ''' The three SLA parts are separate Integers with no normalization or range check. For
        ''' example, 1 day and 30 hours stay as 1 and 30 and are not folded into 2 days and 6 hours,
        ''' and negative values are accepted.
        ''' </summary>
        Private sLADaysField As Integer
        
        Private sLAHoursField As Integer
        
        Private sLAMinutesField As Integer
        
        ''' <summary>
        ''' Order 0 through 5 keeps the identifier and name ahead of the SLA parts in the XML
        ''' sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ComapnyId() As String
            Get
                Return Me.comapnyIdField
            End Get
            Set
                Me.comapnyIdField = value
                Me.RaisePropertyChanged("ComapnyId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CallTypeId() As String
            Get
                Return Me.callTypeIdField
            End Get
            Set
                Me.callTypeIdField = value
                Me.RaisePropertyChanged("CallTypeId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CallTypeNm() As String
            Get
                Return Me.callTypeNmField
            End Get
            Set
                Me.callTypeNmField = value
                Me.RaisePropertyChanged("CallTypeNm")
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other Integer fields, SLADays defaults to 0 and is always serialized. A call
        ''' type with no SLA therefore reads as 0 days, 0 hours and 0 minutes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property SLADays() As Integer
            Get
                Return Me.sLADaysField
            End Get
            Set
                Me.sLADaysField = value
                Me.RaisePropertyChanged("SLADays")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property SLAHours() As Integer
            Get
                Return Me.sLAHoursField
            End Get
            Set
                Me.sLAHoursField = value
                Me.RaisePropertyChanged("SLAHours")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property SLAMinutes() As Integer
            Get
                Return Me.sLAMinutesField
            End Get
            Set
                Me.sLAMinutesField = value
                Me.RaisePropertyChanged("SLAMinutes")
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own event and raiser instead of sharing a base class, so a
        ''' change to this pattern has to be repeated in every class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a priority identifier with its display name, both strings at positions 0 and 1.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PriorityDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private priorityIdField As String
        
        Private priorityNameField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property PriorityId() As String
            Get
                Return Me.priorityIdField
            End Get
            Set
                ' No uniqueness is enforced here; two PriorityDTO objects with the same PriorityId
                ' can coexist in a list and are told apart only by reference.
                Me.priorityIdField = value
                Me.RaisePropertyChanged("PriorityId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PriorityName() As String
            Get
                Return Me.priorityNameField
            End Get
            Set
                Me.priorityNameField = value
                Me.RaisePropertyChanged("PriorityName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' The class name and its property names differ. The XML type is named after the class and the
    ''' elements are named CareCategoryId and CareCategoryName, so both names are part of the
    ''' message shape.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CallerCategoryDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private careCategoryIdField As String
        
        Private careCategoryNameField As String
        
        ''' <summary>
        ''' CareCategoryId is written first and CareCategoryName second; a response with the
        ''' elements in the other order does not match this sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CareCategoryId() As String
            Get
                Return Me.careCategoryIdField
            End Get
            Set
                Me.careCategoryIdField = value
                Me.RaisePropertyChanged("CareCategoryId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CareCategoryName() As String
            Get
                Return Me.careCategoryNameField
            End Get
            Set
                Me.careCategoryNameField = value
                Me.RaisePropertyChanged("CareCategoryName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries a minimal payment: a company identifier, a merchant transaction identifier and an
    ''' amount.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PayDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private companyIdField As String
        
        Private transIdMerchantField As String
        
        ''' <summary>
        ''' Amount is Decimal, which holds base-10 fractions exactly. For example, 0.1 plus 0.2
        ''' gives exactly 0.3.
        ''' </summary>
        Private amountField As Decimal
        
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
        Public Property TransIdMerchant() As String
            Get
                Return Me.transIdMerchantField
            End Get
            Set
                Me.transIdMerchantField = value
                Me.RaisePropertyChanged("TransIdMerchant")
            End Set
        End Property
        
        ''' <summary>
        ''' As with the meter readings, an unset Amount is serialized as 0 and cannot be told apart
        ''' from a zero payment.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
                Me.RaisePropertyChanged("Amount")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries a fuller payment record: company, department, reference number and date, two type
    ''' codes, currency, transaction identifier, channel and amount.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PaymentDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every field except Amount is a string, so codes and dates reach the service exactly as
        ''' the caller formatted them.
        ''' </summary>
        Private companyIdField As String
        
        Private departmentField As String
        
        Private refNoField As String
        
        Private trTypField As String
        
        Private strTypField As String
        
        ''' <summary>
        ''' RefDate is kept as text, not a date type, so no parsing or time-zone conversion happens
        ''' in this class. Its format is whatever the caller supplies.
        ''' </summary>
        Private refDateField As String
        
        ''' <summary>
        ''' Currency is free text; nothing here ties it to Amount or checks it against a code list.
        ''' </summary>
        Private currencyField As String
        
        Private trxIdField As String
        
        Private channelField As String
        
        ''' <summary>
        ''' This Amount is Double, unlike the Decimal in PayDTO, so base-10 fractions may not be
        ''' exact. For example, 0.1 plus 0.2 yields 0.30000000000000004. Under Option Strict On,
        ''' copying between the two amounts needs an explicit conversion such as CDec or CDbl.
        ''' </summary>
        Private amountField As Double
        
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
        Public Property Department() As String
            Get
                Return Me.departmentField
            End Get
            Set
                Me.departmentField = value
                Me.RaisePropertyChanged("Department")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property RefNo() As String
            Get
                Return Me.refNoField
            End Get
            Set
                Me.refNoField = value
                Me.RaisePropertyChanged("RefNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property TrTyp() As String
            Get
                Return Me.trTypField
            End Get
            Set
                Me.trTypField = value
                Me.RaisePropertyChanged("TrTyp")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property StrTyp() As String
            Get
                Return Me.strTypField
            End Get
            Set
                Me.strTypField = value
                Me.RaisePropertyChanged("StrTyp")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property RefDate() As String
            Get
                Return Me.refDateField
            End Get
            Set
                Me.refDateField = value
                Me.RaisePropertyChanged("RefDate")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
                Me.RaisePropertyChanged("Currency")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property TrxId() As String
            Get
                Return Me.trxIdField
            End Get
            Set
                Me.trxIdField = value
                Me.RaisePropertyChanged("TrxId")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Channel() As String
            Get
                Return Me.channelField
            End Get
            Set
                Me.channelField = value
                Me.RaisePropertyChanged("Channel")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 9 puts Amount last in the PaymentDTO sequence, after Channel.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Amount() As Double
            Get
                Return Me.amountField
            End Get
            Set
                ' The value is stored as given, with no rounding to currency precision before it
                ' is serialized.
                Me.amountField = value
                Me.RaisePropertyChanged("Amount")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same raiser as in the other classes; a listener subscribed to one PaymentDTO receives
        ''' only that object's changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender argument is the changed object itself, so one handler shared by many
            ' instances can tell which one changed.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
