' Defines five data classes that carry values to and from XML under one shared XML namespace: a
' status and message pair, a news item, a member record, a login result and an addition or
' deduction line. Each class keeps one private backing field per value and exposes it through a
' property whose XmlElement Order fixes where its element sits in the sequence. When the
' XmlSerializer reads XML it creates an instance and fills it through the setters; when it writes
' XML it reads the getters. Each setter stores the value and then raises PropertyChanged, and no
' class validates, converts or cross-checks its values. Every value is a String except the two
' Double amounts in AddDedDTO.
Namespace WS_GetPropertyRef

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class StatusDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Starts as Nothing, and the XmlSerializer leaves it that way when the Status element is
        ''' absent from the XML, so callers reading Status must allow for a null result as well as
        ''' an empty string.
        ''' </summary>
        Private statusField As String

        ''' <summary>
        ''' Nothing ties this text to statusField, so the class cannot ensure that a given status
        ''' comes with a matching message.
        ''' </summary>
        Private messageField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Status() As String
            Get
                ' Returns the stored reference as it is, with no default put in its place, so a
                ' null field reads back as Nothing.
                Return Me.statusField
            End Get
            Set
                ' The field is written before the event is raised, so a PropertyChanged handler
                ' that reads Status already sees the new value.
                Me.statusField = value
                ' Raised on every assignment with no equality check, so assigning the same text
                ' twice in a row notifies listeners twice, and deserialization fires it once for
                ' each element it sets.
                Me.RaisePropertyChanged("Status")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
                Me.RaisePropertyChanged("Message")
            End Set
        End Property

        ''' <summary>
        ''' Until something subscribes the event has no handlers, and RaiseEvent in Visual Basic
        ''' then does nothing, so setters called while the XmlSerializer builds an object have no
        ''' side effects.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run synchronously on the thread that called the setter, before the setter
            ' returns. The name passed in must match the property name exactly, because listeners
            ' such as data binding match on that string; a misspelt name still raises the event
            ' but no bound value refreshes.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class NewsDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' CompanyId has the same name and Order 0 in NewsDTO, MemberDTO and AddDedDTO, but the
        ''' classes do not share a base, so each keeps its own copy and a change to one does not
        ''' reach the others.
        ''' </summary>
        Private companyIdField As String

        Private newsCodeField As String

        Private newsNameField As String

        Private descriptionField As String

        ''' <summary>
        ''' Kept as text with no parsing, so the format is whatever the XML holds, and any text,
        ''' including one that is not a date, is accepted and passed on unchanged.
        ''' </summary>
        Private validFromField As String

        ''' <summary>
        ''' Nothing here compares this value with validFromField, so a ValidTo earlier than
        ''' ValidFrom is kept. Callers that need a range check must parse both strings themselves.
        ''' </summary>
        Private validToField As String

        Private imageFileField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CompanyId() As String
            Get
                ' Every getter in these classes returns its field directly, so reading a property
                ' never changes state or raises an event.
                Return Me.companyIdField
            End Get
            Set
                Me.companyIdField = value
                Me.RaisePropertyChanged("CompanyId")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property NewsCode() As String
            Get
                Return Me.newsCodeField
            End Get
            Set
                ' The XML element name comes from the property name and its place comes from Order
                ' 1, so renaming NewsCode or renumbering it changes the XML this class produces
                ' and accepts.
                Me.newsCodeField = value
                Me.RaisePropertyChanged("NewsCode")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NewsName() As String
            Get
                Return Me.newsNameField
            End Get
            Set
                Me.newsNameField = value
                Me.RaisePropertyChanged("NewsName")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
                Me.RaisePropertyChanged("Description")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ValidFrom() As String
            Get
                ' Comparing two ValidFrom values through this getter compares strings, so an order
                ' such as earliest first only holds if the text format sorts the same way as the
                ' dates.
                Return Me.validFromField
            End Get
            Set
                Me.validFromField = value
                Me.RaisePropertyChanged("ValidFrom")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property ValidTo() As String
            Get
                Return Me.validToField
            End Get
            Set
                Me.validToField = value
                Me.RaisePropertyChanged("ValidTo")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ImageFile() As String
            Get
                Return Me.imageFileField
            End Get
            Set
                ' Stores the text as given, with no check that it names an existing file or a
                ' valid path.
                Me.imageFileField = value
                Me.RaisePropertyChanged("ImageFile")
            End Set
        End Property

        ''' <summary>
        ''' Each of the five classes declares its own event and RaisePropertyChanged rather than
        ''' inheriting them, so any change to the notification pattern has to be repeated in every
        ''' class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The helper is Protected, so only this class and classes derived from it can raise
            ' the event; outside code changes a property only through its setter.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class MemberDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' MemberDTO's Order values run from 0 to 18 without gaps; a new property needs its own
        ''' Order, because once any member sets Order the XmlSerializer requires it on every
        ''' serialized member.
        ''' </summary>
        Private companyIdField As String

        Private emailIdField As String

        Private fullNameField As String

        Private tenantIdField As String

        ''' <summary>
        ''' The flags in this class are strings rather than Booleans, so callers test them by
        ''' comparing text, and the class itself gives no fixed set of allowed values.
        ''' </summary>
        Private activeFlagField As String

        Private registFlagField As String

        Private parentFlagField As String

        ''' <summary>
        ''' Held like every other string here: the setter stores exactly what it is given, and the
        ''' serializer writes it as an ordinary element whenever it is not Nothing.
        ''' </summary>
        Private userPassField As String

        ''' <summary>
        ''' A null string field is left out of the XML the serializer writes, and a missing element
        ''' on read leaves the field at Nothing, so "absent" and "Nothing" look the same to the
        ''' caller.
        ''' </summary>
        Private veriCodeField As String

        Private mNoteField As String

        Private pGUrlField As String

        Private pGKeyField As String

        Private paymentGatewayField As String

        ''' <summary>
        ''' The token, error message and client ID for each group sit in separate fields with
        ''' nothing linking them, so a token and an error message can both be set at once and
        ''' callers decide which one counts.
        ''' </summary>
        Private cTokenPGField As String

        Private cTokenErrMessagePGField As String

        Private cTokenClientIDPGField As String

        Private cTokenEFormField As String

        Private cTokenErrMessageEFormField As String

        ''' <summary>
        ''' The property name is spelt CTokenClientIDEform with a lower-case f, and XML element
        ''' names match case-sensitively, so changing the spelling changes the element name and the
        ''' value would no longer be read from the same element.
        ''' </summary>
        Private cTokenClientIDEformField As String

        '''<remarks/>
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property EmailId() As String
            Get
                Return Me.emailIdField
            End Get
            Set
                Me.emailIdField = value
                Me.RaisePropertyChanged("EmailId")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property FullName() As String
            Get
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
                Me.RaisePropertyChanged("FullName")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property TenantId() As String
            Get
                Return Me.tenantIdField
            End Get
            Set
                Me.tenantIdField = value
                Me.RaisePropertyChanged("TenantId")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ActiveFlag() As String
            Get
                Return Me.activeFlagField
            End Get
            Set
                Me.activeFlagField = value
                Me.RaisePropertyChanged("ActiveFlag")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property RegistFlag() As String
            Get
                Return Me.registFlagField
            End Get
            Set
                Me.registFlagField = value
                Me.RaisePropertyChanged("RegistFlag")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ParentFlag() As String
            Get
                Return Me.parentFlagField
            End Get
            Set
                Me.parentFlagField = value
                Me.RaisePropertyChanged("ParentFlag")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property UserPass() As String
            Get
                Return Me.userPassField
            End Get
            Set
                Me.userPassField = value
                Me.RaisePropertyChanged("UserPass")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property VeriCode() As String
            Get
                ' Stored as text, so any leading zeros are kept exactly as received, for example
                ' "0042" stays "0042".
                Return Me.veriCodeField
            End Get
            Set
                Me.veriCodeField = value
                Me.RaisePropertyChanged("VeriCode")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property MNote() As String
            Get
                Return Me.mNoteField
            End Get
            Set
                Me.mNoteField = value
                Me.RaisePropertyChanged("MNote")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property PGUrl() As String
            Get
                ' This value is stored and returned as text, with no check on its format.
                Return Me.pGUrlField
            End Get
            Set
                Me.pGUrlField = value
                Me.RaisePropertyChanged("PGUrl")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property PGKey() As String
            Get
                ' The setter does no masking or transformation, so what is read back is exactly
                ' what was assigned or deserialized.
                Return Me.pGKeyField
            End Get
            Set
                Me.pGKeyField = value
                Me.RaisePropertyChanged("PGKey")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property PaymentGateway() As String
            Get
                Return Me.paymentGatewayField
            End Get
            Set
                Me.paymentGatewayField = value
                Me.RaisePropertyChanged("PaymentGateway")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property CTokenPG() As String
            Get
                Return Me.cTokenPGField
            End Get
            Set
                Me.cTokenPGField = value
                Me.RaisePropertyChanged("CTokenPG")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property CTokenErrMessagePG() As String
            Get
                Return Me.cTokenErrMessagePGField
            End Get
            Set
                Me.cTokenErrMessagePGField = value
                Me.RaisePropertyChanged("CTokenErrMessagePG")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property CTokenClientIDPG() As String
            Get
                Return Me.cTokenClientIDPGField
            End Get
            Set
                Me.cTokenClientIDPGField = value
                Me.RaisePropertyChanged("CTokenClientIDPG")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property CTokenEForm() As String
            Get
                Return Me.cTokenEFormField
            End Get
            Set
                Me.cTokenEFormField = value
                Me.RaisePropertyChanged("CTokenEForm")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property CTokenErrMessageEForm() As String
            Get
                Return Me.cTokenErrMessageEFormField
            End Get
            Set
                Me.cTokenErrMessageEFormField = value
                Me.RaisePropertyChanged("CTokenErrMessageEForm")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property CTokenClientIDEform() As String
            Get
                Return Me.cTokenClientIDEformField
            End Get
            Set
                Me.cTokenClientIDEformField = value
                ' The string passed here keeps the same lower-case f as the property name, so
                ' listeners that match on "CTokenClientIDEform" receive this notification.
                Me.RaisePropertyChanged("CTokenClientIDEform")
            End Set
        End Property

        ''' <summary>
        ''' The event field sits alongside the data fields, but because the event is not a public
        ''' property it does not become an XML element.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class LoginDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Status and Message repeat StatusDTO's first two elements at the same Order 0 and 1, but
        ''' LoginDTO does not inherit StatusDTO, so code that handles both must read each class
        ''' separately.
        ''' </summary>
        Private statusField As String

        Private messageField As String

        Private urlApiField As String

        Private emplIdField As String

        Private emplNmField As String

        Private deptCdField As String

        Private spvFlField As String

        Private trFlField As String

        Private admFlField As String

        Private clientIdField As String

        ''' <summary>
        ''' Stored and serialized like the other strings, with Order 10 placing it straight after
        ''' ClientId in the XML.
        ''' </summary>
        Private clientSecretField As String

        ''' <summary>
        ''' The same three EForm token properties appear in MemberDTO at Order 16 to 18 but here at
        ''' Order 11 to 13, because Order is counted per class; copying a property block between
        ''' classes means renumbering it.
        ''' </summary>
        Private cTokenEFormField As String

        Private cTokenErrMessageEFormField As String

        Private cTokenClientIDEformField As String

        ''' <summary>
        ''' Another flag held as text; it is separate from any flag in MemberDTO, and nothing keeps
        ''' the two in step.
        ''' </summary>
        Private emplActiveFlagField As String

        Private deptNameField As String

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
                Me.RaisePropertyChanged("Status")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
                Me.RaisePropertyChanged("Message")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property UrlApi() As String
            Get
                Return Me.urlApiField
            End Get
            Set
                Me.urlApiField = value
                Me.RaisePropertyChanged("UrlApi")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property EmplId() As String
            Get
                Return Me.emplIdField
            End Get
            Set
                Me.emplIdField = value
                Me.RaisePropertyChanged("EmplId")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property EmplNm() As String
            Get
                Return Me.emplNmField
            End Get
            Set
                Me.emplNmField = value
                Me.RaisePropertyChanged("EmplNm")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property DeptCd() As String
            Get
                Return Me.deptCdField
            End Get
            Set
                Me.deptCdField = value
                Me.RaisePropertyChanged("DeptCd")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property SpvFl() As String
            Get
                Return Me.spvFlField
            End Get
            Set
                Me.spvFlField = value
                Me.RaisePropertyChanged("SpvFl")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property TrFl() As String
            Get
                Return Me.trFlField
            End Get
            Set
                Me.trFlField = value
                Me.RaisePropertyChanged("TrFl")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property AdmFl() As String
            Get
                Return Me.admFlField
            End Get
            Set
                Me.admFlField = value
                Me.RaisePropertyChanged("AdmFl")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property ClientId() As String
            Get
                Return Me.clientIdField
            End Get
            Set
                Me.clientIdField = value
                ' Setting ClientId does not clear or update ClientSecret, so callers that change
                ' one of the pair must set the other themselves.
                Me.RaisePropertyChanged("ClientId")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property ClientSecret() As String
            Get
                Return Me.clientSecretField
            End Get
            Set
                Me.clientSecretField = value
                Me.RaisePropertyChanged("ClientSecret")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property CTokenEForm() As String
            Get
                Return Me.cTokenEFormField
            End Get
            Set
                Me.cTokenEFormField = value
                Me.RaisePropertyChanged("CTokenEForm")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property CTokenErrMessageEForm() As String
            Get
                Return Me.cTokenErrMessageEFormField
            End Get
            Set
                Me.cTokenErrMessageEFormField = value
                Me.RaisePropertyChanged("CTokenErrMessageEForm")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property CTokenClientIDEform() As String
            Get
                Return Me.cTokenClientIDEformField
            End Get
            Set
                Me.cTokenClientIDEformField = value
                Me.RaisePropertyChanged("CTokenClientIDEform")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property EmplActiveFlag() As String
            Get
                Return Me.emplActiveFlagField
            End Get
            Set
                Me.emplActiveFlagField = value
                Me.RaisePropertyChanged("EmplActiveFlag")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property DeptName() As String
            Get
                Return Me.deptNameField
            End Get
            Set
                Me.deptNameField = value
                Me.RaisePropertyChanged("DeptName")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' This event is raised for each of LoginDTO's sixteen properties, always with the
            ' property's own name.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class AddDedDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private companyIdField As String

        Private refNoField As String

        ''' <summary>
        ''' RefDt is kept as text in whatever form it arrives, and like the other date-like strings
        ''' it is not parsed here.
        ''' </summary>
        Private refDtField As String

        Private chargeDeptCdField As String

        Private chargeDeptNmField As String

        Private chargeIdField As String

        Private chargeNmField As String

        ''' <summary>
        ''' A Double cannot be Nothing and starts at 0. The XmlSerializer always writes it, so an
        ''' unset amount goes out as 0, and a missing element on read also leaves 0, which cannot be
        ''' told apart from a real zero.
        ''' </summary>
        Private amountField As Double

        ''' <summary>
        ''' Independent of amountField, with no conversion between them here; setting Amount to
        ''' 150.5 leaves AmountLoc at 0 until it is assigned separately.
        ''' </summary>
        Private amountLocField As Double

        '''<remarks/>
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

        '''<remarks/>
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

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property RefDt() As String
            Get
                Return Me.refDtField
            End Get
            Set
                Me.refDtField = value
                Me.RaisePropertyChanged("RefDt")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ChargeDeptCd() As String
            Get
                Return Me.chargeDeptCdField
            End Get
            Set
                Me.chargeDeptCdField = value
                Me.RaisePropertyChanged("ChargeDeptCd")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ChargeDeptNm() As String
            Get
                Return Me.chargeDeptNmField
            End Get
            Set
                Me.chargeDeptNmField = value
                Me.RaisePropertyChanged("ChargeDeptNm")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property ChargeId() As String
            Get
                Return Me.chargeIdField
            End Get
            Set
                Me.chargeIdField = value
                Me.RaisePropertyChanged("ChargeId")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ChargeNm() As String
            Get
                Return Me.chargeNmField
            End Get
            Set
                Me.chargeNmField = value
                Me.RaisePropertyChanged("ChargeNm")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property Amount() As Double
            Get
                ' Double is binary floating point, so sums of amounts can pick up rounding: adding
                ' 0.1 and 0.2 does not give exactly 0.3, and totals compared for equality may
                ' differ in the last digits.
                Return Me.amountField
            End Get
            Set
                ' Any Double is accepted, including negatives, so the setter does not decide
                ' whether a line adds or deducts; the sign is stored exactly as given.
                Me.amountField = value
                Me.RaisePropertyChanged("Amount")
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property AmountLoc() As Double
            Get
                Return Me.amountLocField
            End Get
            Set
                Me.amountLocField = value
                ' As with the string properties, the event is raised even when the same number is
                ' assigned again.
                Me.RaisePropertyChanged("AmountLoc")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' AddDedDTO's helper works the same way as in the other four classes, so any listener
            ' sees the same kind of notification whichever class raised it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
