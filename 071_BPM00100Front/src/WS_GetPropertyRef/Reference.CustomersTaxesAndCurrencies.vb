' Defines five data classes that carry period, menu, customer, tax and currency records to and
' from an XML web service, and XmlSerializer reads and writes them in the element order fixed on
' each property. Each class uses the same pattern. A private backing field holds each value. A
' public property setter stores the value and then calls the class's own RaisePropertyChanged. A
' PropertyChanged event lets bound views or other listeners react to each change. The classes
' share no state and contain no logic beyond this, so data moves straight from the serializer or
' caller into the fields and back out through the getters.
Imports System

Namespace WS_GetPropertyRef
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class PeriodDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds CoId. It stays Nothing when the incoming XML has no CoId element, because
        ''' XmlSerializer only calls a setter for elements it actually finds.
        ''' </summary>
        Private coIdField As String
        
        Private cYearField As String
        
        ''' <summary>
        ''' This is an Integer, so a missing MaxPrd element leaves it at 0 instead of Nothing, and
        ''' callers cannot tell an absent value from an explicit zero.
        ''' </summary>
        Private maxPrdField As Integer
        
        Private periodNoField As String
        
        ''' <summary>
        ''' The start date is kept as the text received, and nothing here parses or checks it. A
        ''' string comparison of StartDate and EndDate orders them correctly only if both use the
        ''' same fixed, most-significant-first layout.
        ''' </summary>
        Private startDateField As String
        
        Private endDateField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' The getter returns the stored reference as is, so a Nothing field reaches the
                ' caller unchanged. Order 0 makes CoId the first element written. XmlSerializer
                ' requires an Order on every element member once any member has one, so a property
                ' added to this class also needs an Order value. Renumbering changes the element
                ' sequence the service sends and expects.
                Return Me.coIdField
            End Get
            Set
                ' The value is stored before the notification is raised, so a PropertyChanged
                ' handler that reads CoId already sees the new value.
                Me.coIdField = value
                ' The setter does not compare old and new values, so the event fires on every
                ' assignment, including one that repeats the current value. The string must match
                ' the property name exactly, or handlers that filter by name miss this change.
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CYear() As String
            Get
                ' Returns the year text as received, with no numeric conversion.
                Return Me.cYearField
            End Get
            Set
                ' Stores the value without trimming or validation, so an empty string and Nothing
                ' stay distinct.
                Me.cYearField = value
                Me.RaisePropertyChanged("CYear")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property MaxPrd() As Integer
            Get
                ' Returns 0 for a fresh object or for XML that omitted the element.
                Return Me.maxPrdField
            End Get
            Set
                ' Any Integer is accepted, including negative values, because the setter applies
                ' no range check.
                Me.maxPrdField = value
                Me.RaisePropertyChanged("MaxPrd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PeriodNo() As String
            Get
                ' The period number is a String even though MaxPrd is an Integer. Comparing them
                ' needs a conversion, and a text comparison would put "10" before "9".
                Return Me.periodNoField
            End Get
            Set
                Me.periodNoField = value
                Me.RaisePropertyChanged("PeriodNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property StartDate() As String
            Get
                Return Me.startDateField
            End Get
            Set
                ' Stores the start date text exactly as supplied.
                Me.startDateField = value
                Me.RaisePropertyChanged("StartDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property EndDate() As String
            Get
                ' EndDate is the last element of a period record, at Order 5.
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
                Me.RaisePropertyChanged("EndDate")
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic backs this event with a hidden field named PropertyChangedEvent, which
        ''' holds the combined list of handlers. RaisePropertyChanged reads that field directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' All six setters of PeriodDTO call this method. It is Protected, so a derived class can
        ''' raise notifications for properties it adds through the same path.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first. If another thread removes a handler between
            ' the null test and the call, the invocation still uses the list as it was when copied
            ' and cannot hit a null reference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' When nothing is subscribed the field is Nothing, as it is on any newly created or
            ' freshly deserialized object, and the method does nothing.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the calling thread in the order they subscribed.
                ' If a handler throws, the remaining handlers are skipped and the exception
                ' propagates out of the property setter that made the change.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class MenuAppDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds MenuId. Like every String field here, it stays Nothing until set.
        ''' </summary>
        Private menuIdField As String
        
        Private menuNameField As String
        
        Private userIdField As String
        
        ''' <summary>
        ''' MyId is kept separately from UserId and MenuId, and none of the three are linked or
        ''' checked against each other here.
        ''' </summary>
        Private myIdField As String
        
        ''' <summary>
        ''' The image path is plain text. This class never resolves or loads it.
        ''' </summary>
        Private imagePathField As String
        
        ''' <summary>
        ''' The tint colour is kept as text rather than a colour type, so parsing it is left to
        ''' whoever draws the menu item.
        ''' </summary>
        Private tintColorField As String
        
        Private badgeNameField As String
        
        ''' <summary>
        ''' NameFunction is the last element of a menu record, at Order 7.
        ''' </summary>
        Private nameFunctionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MenuId() As String
            Get
                ' Returns the stored menu identifier unchanged.
                Return Me.menuIdField
            End Get
            Set
                Me.menuIdField = value
                ' Raises a notification for "MenuId" after the field is updated, following the
                ' same rule as every setter in this file.
                Me.RaisePropertyChanged("MenuId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property MenuName() As String
            Get
                ' Returns the display name exactly as stored.
                Return Me.menuNameField
            End Get
            Set
                Me.menuNameField = value
                Me.RaisePropertyChanged("MenuName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property UserId() As String
            Get
                Return Me.userIdField
            End Get
            Set
                ' Stores the user identifier without checking it against any other record.
                Me.userIdField = value
                Me.RaisePropertyChanged("UserId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property MyId() As String
            Get
                Return Me.myIdField
            End Get
            Set
                Me.myIdField = value
                Me.RaisePropertyChanged("MyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ImagePath() As String
            Get
                ' Returns the path text with no normalisation of separators or case.
                Return Me.imagePathField
            End Get
            Set
                Me.imagePathField = value
                Me.RaisePropertyChanged("ImagePath")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property TintColor() As String
            Get
                Return Me.tintColorField
            End Get
            Set
                ' Any string is accepted, including one that is not a valid colour, because no
                ' parsing happens here.
                Me.tintColorField = value
                Me.RaisePropertyChanged("TintColor")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property BadgeName() As String
            Get
                Return Me.badgeNameField
            End Get
            Set
                ' Stores the badge text. An empty string and Nothing are kept distinct.
                Me.badgeNameField = value
                Me.RaisePropertyChanged("BadgeName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property NameFunction() As String
            Get
                Return Me.nameFunctionField
            End Get
            Set
                Me.nameFunctionField = value
                Me.RaisePropertyChanged("NameFunction")
            End Set
        End Property
        
        ''' <summary>
        ''' This is MenuAppDTO's own event, independent of the event of the same name in the other
        ''' classes. A listener must subscribe to each object it wants to watch.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Works the same as the PeriodDTO method but serves only the eight MenuAppDTO setters.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Returns without any effect when no listener is attached.
            If (Not (propertyChanged) Is Nothing) Then
                ' Passes this MenuAppDTO as sender, so a single handler shared by several objects
                ' can tell which one changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class CustomerDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds CoId, element 0 of the 36 elements in a customer record, ordered 0 to 35.
        ''' </summary>
        Private coIdField As String
        
        ''' <summary>
        ''' Holds the customer Id. The field is a String, so an identifier made only of digits keeps
        ''' any leading zeros.
        ''' </summary>
        Private idField As String
        
        Private nameField As String
        
        Private addressField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private countryField As String
        
        ''' <summary>
        ''' The zip code is kept as text, which keeps leading zeros and letters.
        ''' </summary>
        Private zipCdField As String
        
        ''' <summary>
        ''' Phone1/Phone2, Fax1/Fax2 and Email1/Email2 are three numbered pairs, each stored
        ''' independently with no rule that the second needs the first.
        ''' </summary>
        Private phone1Field As String
        
        Private phone2Field As String
        
        Private fax1Field As String
        
        Private fax2Field As String
        
        Private email1Field As String
        
        Private email2Field As String
        
        ''' <summary>
        ''' CdAttn1 starts a block of five elements (Order 14 to 18) with two phones and two mail
        ''' values. CdAttn2 repeats the same layout at Order 19 to 23.
        ''' </summary>
        Private cdAttn1Field As String
        
        Private attn1Ph1Field As String
        
        Private attn1Ph2Field As String
        
        Private attn1Mail1Field As String
        
        Private attn1Mail2Field As String
        
        Private cdAttn2Field As String
        
        Private attn2Ph1Field As String
        
        Private attn2Ph2Field As String
        
        Private attn2Mail1Field As String
        
        Private attn2Mail2Field As String
        
        ''' <summary>
        ''' TaxType begins a four-element tax block, at Order 24 to 27.
        ''' </summary>
        Private taxTypeField As String
        
        Private cdTaxNmField As String
        
        Private cdTaxRegField As String
        
        Private cdTaxAddrField As String
        
        Private personalIdField As String
        
        ''' <summary>
        ''' Expired is text, not a Boolean, so testing it means comparing against whatever strings
        ''' the service sends.
        ''' </summary>
        Private expiredField As String
        
        ''' <summary>
        ''' The balance is a Decimal, which stores base-10 amounts exactly, so 0.10 + 0.20 is
        ''' exactly 0.30. A missing element leaves it at 0.
        ''' </summary>
        Private custBalField As Decimal
        
        ''' <summary>
        ''' Also a Decimal, and 0 when absent, which cannot be told apart from a real zero payment.
        ''' </summary>
        Private lastPaymentAmountField As Decimal
        
        ''' <summary>
        ''' The last payment date is text with no parsing, like the dates in PeriodDTO.
        ''' </summary>
        Private lastPaymentDateField As String
        
        ''' <summary>
        ''' BNIFixVa and FixVAStatus (Order 33 and 34) are both stored as plain text.
        ''' </summary>
        Private bNIFixVaField As String
        
        Private fixVAStatusField As String
        
        ''' <summary>
        ''' CustomerStatus is the last element, at Order 35, so a new element added after it would
        ''' take Order 36.
        ''' </summary>
        Private customerStatusField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' Returns the CoId text as received.
                Return Me.coIdField
            End Get
            Set
                Me.coIdField = value
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Id() As String
            Get
                ' Returns the identifier unchanged, with no trimming.
                Return Me.idField
            End Get
            Set
                Me.idField = value
                Me.RaisePropertyChanged("Id")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' Stores the name with no length limit and no cleanup of whitespace.
                Me.nameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
                Me.RaisePropertyChanged("Address")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
                Me.RaisePropertyChanged("City")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
                Me.RaisePropertyChanged("State")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
                Me.RaisePropertyChanged("Country")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property ZipCd() As String
            Get
                Return Me.zipCdField
            End Get
            Set
                Me.zipCdField = value
                Me.RaisePropertyChanged("ZipCd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Phone1() As String
            Get
                Return Me.phone1Field
            End Get
            Set
                ' Stores the first phone number as free text, with no format check.
                Me.phone1Field = value
                Me.RaisePropertyChanged("Phone1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Phone2() As String
            Get
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
                Me.RaisePropertyChanged("Phone2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Fax1() As String
            Get
                Return Me.fax1Field
            End Get
            Set
                Me.fax1Field = value
                Me.RaisePropertyChanged("Fax1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property Fax2() As String
            Get
                Return Me.fax2Field
            End Get
            Set
                Me.fax2Field = value
                Me.RaisePropertyChanged("Fax2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property Email1() As String
            Get
                Return Me.email1Field
            End Get
            Set
                ' Accepts any text. The address is not checked as an email.
                Me.email1Field = value
                Me.RaisePropertyChanged("Email1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property Email2() As String
            Get
                Return Me.email2Field
            End Get
            Set
                Me.email2Field = value
                Me.RaisePropertyChanged("Email2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property CdAttn1() As String
            Get
                Return Me.cdAttn1Field
            End Get
            Set
                ' Updating CdAttn1 does not clear or change the Attn1 phone and mail values that
                ' follow it, so callers keep the block consistent themselves.
                Me.cdAttn1Field = value
                Me.RaisePropertyChanged("CdAttn1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property Attn1Ph1() As String
            Get
                Return Me.attn1Ph1Field
            End Get
            Set
                Me.attn1Ph1Field = value
                Me.RaisePropertyChanged("Attn1Ph1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property Attn1Ph2() As String
            Get
                Return Me.attn1Ph2Field
            End Get
            Set
                Me.attn1Ph2Field = value
                Me.RaisePropertyChanged("Attn1Ph2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property Attn1Mail1() As String
            Get
                Return Me.attn1Mail1Field
            End Get
            Set
                Me.attn1Mail1Field = value
                Me.RaisePropertyChanged("Attn1Mail1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property Attn1Mail2() As String
            Get
                Return Me.attn1Mail2Field
            End Get
            Set
                Me.attn1Mail2Field = value
                Me.RaisePropertyChanged("Attn1Mail2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property CdAttn2() As String
            Get
                Return Me.cdAttn2Field
            End Get
            Set
                Me.cdAttn2Field = value
                Me.RaisePropertyChanged("CdAttn2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property Attn2Ph1() As String
            Get
                Return Me.attn2Ph1Field
            End Get
            Set
                ' The second contact block has its own fields, so editing it never touches the
                ' first block.
                Me.attn2Ph1Field = value
                Me.RaisePropertyChanged("Attn2Ph1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property Attn2Ph2() As String
            Get
                Return Me.attn2Ph2Field
            End Get
            Set
                Me.attn2Ph2Field = value
                Me.RaisePropertyChanged("Attn2Ph2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property Attn2Mail1() As String
            Get
                Return Me.attn2Mail1Field
            End Get
            Set
                Me.attn2Mail1Field = value
                Me.RaisePropertyChanged("Attn2Mail1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property Attn2Mail2() As String
            Get
                Return Me.attn2Mail2Field
            End Get
            Set
                Me.attn2Mail2Field = value
                Me.RaisePropertyChanged("Attn2Mail2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property TaxType() As String
            Get
                Return Me.taxTypeField
            End Get
            Set
                ' Stores the tax type text. Nothing here ties it to any TaxDTO record.
                Me.taxTypeField = value
                Me.RaisePropertyChanged("TaxType")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property CdTaxNm() As String
            Get
                Return Me.cdTaxNmField
            End Get
            Set
                Me.cdTaxNmField = value
                Me.RaisePropertyChanged("CdTaxNm")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property CdTaxReg() As String
            Get
                Return Me.cdTaxRegField
            End Get
            Set
                Me.cdTaxRegField = value
                Me.RaisePropertyChanged("CdTaxReg")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property CdTaxAddr() As String
            Get
                Return Me.cdTaxAddrField
            End Get
            Set
                Me.cdTaxAddrField = value
                Me.RaisePropertyChanged("CdTaxAddr")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property PersonalId() As String
            Get
                Return Me.personalIdField
            End Get
            Set
                Me.personalIdField = value
                Me.RaisePropertyChanged("PersonalId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property Expired() As String
            Get
                Return Me.expiredField
            End Get
            Set
                ' Stores the Expired text as given. Nothing converts or interprets it.
                Me.expiredField = value
                Me.RaisePropertyChanged("Expired")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property CustBal() As Decimal
            Get
                Return Me.custBalField
            End Get
            Set
                ' Any Decimal is stored, including negative values, with no rounding to a fixed
                ' number of places.
                Me.custBalField = value
                Me.RaisePropertyChanged("CustBal")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property LastPaymentAmount() As Decimal
            Get
                Return Me.lastPaymentAmountField
            End Get
            Set
                ' Raises "LastPaymentAmount" after storing. The date element is a separate
                ' property and is not updated with it.
                Me.lastPaymentAmountField = value
                Me.RaisePropertyChanged("LastPaymentAmount")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property LastPaymentDate() As String
            Get
                Return Me.lastPaymentDateField
            End Get
            Set
                Me.lastPaymentDateField = value
                Me.RaisePropertyChanged("LastPaymentDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
        Public Property BNIFixVa() As String
            Get
                Return Me.bNIFixVaField
            End Get
            Set
                ' Stores the value unchanged. FixVAStatus is not updated with it.
                Me.bNIFixVaField = value
                Me.RaisePropertyChanged("BNIFixVa")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
        Public Property FixVAStatus() As String
            Get
                Return Me.fixVAStatusField
            End Get
            Set
                Me.fixVAStatusField = value
                Me.RaisePropertyChanged("FixVAStatus")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
        Public Property CustomerStatus() As String
            Get
                Return Me.customerStatusField
            End Get
            Set
                Me.customerStatusField = value
                ' This is the last of the 36 setters, all of which notify through the single
                ' RaisePropertyChanged below.
                Me.RaisePropertyChanged("CustomerStatus")
            End Set
        End Property
        
        ''' <summary>
        ''' This event is per instance. A grid bound to a list of customers needs each CustomerDTO's
        ''' event to see edits to individual rows.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every CustomerDTO setter calls this method with its own property name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Does nothing when no handler is attached, for example while the serializer fills a
            ' new object before anyone has subscribed.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class TaxDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds CoId, first in a tax record as in the other record classes.
        ''' </summary>
        Private coIdField As String
        
        ''' <summary>
        ''' The tax code is text. Duplicate codes are not detected here, because each object holds
        ''' one record.
        ''' </summary>
        Private taxCodeField As String
        
        Private taxNameField As String
        
        ''' <summary>
        ''' TaxPct is a Double, unlike the Decimal money fields in CustomerDTO, so a value such as
        ''' 0.1 is stored as the nearest binary fraction. In an expression that mixes it with a
        ''' Decimal such as CustBal, Visual Basic widens the Decimal to Double, so the result is a
        ''' Double.
        ''' </summary>
        Private taxPctField As Double
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' Returns the CoId text as received.
                Return Me.coIdField
            End Get
            Set
                Me.coIdField = value
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property TaxCode() As String
            Get
                ' Returns the tax code exactly as stored.
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
                Me.RaisePropertyChanged("TaxCode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property TaxName() As String
            Get
                Return Me.taxNameField
            End Get
            Set
                Me.taxNameField = value
                Me.RaisePropertyChanged("TaxName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property TaxPct() As Double
            Get
                ' Returns 0 when the element was missing, which cannot be told apart from a real
                ' zero rate.
                Return Me.taxPctField
            End Get
            Set
                ' Any Double is accepted, including negative values, NaN and infinity, because the
                ' setter does no check.
                Me.taxPctField = value
                Me.RaisePropertyChanged("TaxPct")
            End Set
        End Property
        
        ''' <summary>
        ''' This is TaxDTO's own notification event, with the same single-instance scope as in the
        ''' other classes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by the four TaxDTO setters with the name of the property that changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously inside the setter call.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/"),  _
     System.SerializableAttribute()>  _
    Public Class CurrencyDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the currency identifier as text, Order 0.
        ''' </summary>
        Private currencyIdField As String
        
        ''' <summary>
        ''' Holds the display name for the currency, Order 1.
        ''' </summary>
        Private currencyNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CurrencyId() As String
            Get
                ' Returns the stored identifier unchanged.
                Return Me.currencyIdField
            End Get
            Set
                ' Stores the identifier with no format or length check.
                Me.currencyIdField = value
                ' Raises the notification after the store, so a listener reads the new identifier.
                Me.RaisePropertyChanged("CurrencyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CurrencyName() As String
            Get
                ' Returns the name as received from the service.
                Return Me.currencyNameField
            End Get
            Set
                ' Stores the name. An empty string and Nothing are kept distinct.
                Me.currencyNameField = value
                Me.RaisePropertyChanged("CurrencyName")
            End Set
        End Property
        
        ''' <summary>
        ''' This event covers only the two CurrencyDTO properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same null-checked pattern as the other classes, limited to CurrencyDTO.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Returns without any effect when no handler is attached.
            If (Not (propertyChanged) Is Nothing) Then
                ' Sends this CurrencyDTO as sender and the changed property's name in the event
                ' arguments.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
