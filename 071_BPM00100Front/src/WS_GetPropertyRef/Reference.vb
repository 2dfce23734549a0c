' Defines the data classes that carry records to and from an XML web service: company details, a
' single key, assets, locations, a status and message pair, payment channels and malls. Each class
' keeps one private string field per property. Each setter stores the value and then raises
' PropertyChanged with the property's name, so bound controls or other listeners see the new
' value. XmlSerializer reads and writes the properties as elements in the sequence set by their
' Order attributes, and incoming XML is expected to follow that sequence. The classes share no
' state and hold no logic besides notification, so their properties can be set in any order.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef

    ''' <summary>
    ''' Holds one company's identity and contact details as fourteen strings. Codes, zip codes and
    ''' phone numbers therefore keep leading zeros and punctuation exactly as received. The
    ''' namespace in XmlTypeAttribute must match the one the service uses, or the elements of this
    ''' type will not bind when a response is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class CompanyDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Every backing field starts as Nothing, so a property that is never assigned stays
        ''' Nothing. XmlSerializer leaves a Nothing string out of the XML instead of writing an
        ''' empty element.
        ''' </summary>
        Private coIdField As String

        Private idField As String

        Private nameField As String

        Private addressField As String

        Private cityField As String

        Private stateField As String

        Private countryField As String

        Private zipCdField As String

        Private phone1Field As String

        Private hone2Field As String

        Private fax1Field As String

        Private fax2Field As String

        Private email1Field As String

        Private email2Field As String

        ''' <summary>
        ''' Order values in this class run from 0 to 13 without gaps. Once XmlSerializer sees Order
        ''' on any member of a type, it requires Order on every serialized member. A new property
        ''' therefore needs its own Order number, and renumbering changes the element sequence on
        ''' the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' Each getter returns the field exactly as stored, with no trimming and no
                ' default, so an unset value reads back as Nothing.
                Return Me.coIdField
            End Get
            Set
                Me.coIdField = value
                ' The event is raised after the field is written, so a handler that reads CoId
                ' already gets the new value. It is raised on every assignment, including one that
                ' repeats the current value.
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
                Me.RaisePropertyChanged("Id")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property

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

        ''' <summary>
        ''' ZipCd is a string, not a number, so a code such as "01234" keeps its leading zero
        ''' through serialization.
        ''' </summary>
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

        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Phone1() As String
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
                Me.RaisePropertyChanged("Phone1")
            End Set
        End Property

        ''' <summary>
        ''' The XML element name is taken from the property name, so this element is written and
        ''' expected as hone2. Renaming the property changes what the serializer sends and what it
        ''' will accept.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property hone2() As String
            Get
                Return Me.hone2Field
            End Get
            Set
                Me.hone2Field = value
                ' The literal matches the property name hone2 exactly, which is what a name-based
                ' binding needs to locate the property.
                Me.RaisePropertyChanged("hone2")
            End Set
        End Property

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

        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property Email1() As String
            Get
                Return Me.email1Field
            End Get
            Set
                Me.email1Field = value
                Me.RaisePropertyChanged("Email1")
            End Set
        End Property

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

        ''' <summary>
        ''' The event is declared on the instance, so a handler attached to one object hears only
        ''' that object's changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every setter calls this with its own property name as a literal. The string must match
        ''' the property name exactly, because listeners use it to decide which value to re-read. A
        ''' Nothing or mistyped name would not point them at this property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent makes no call when no handler is attached, so setters work the same on
            ' objects that nobody listens to.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Wraps a single string, XenditKey, as the only element of its XML type. With one member, its
    ''' Order of 0 is the whole sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class KeyDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Like every other field in these classes, this starts as Nothing and is omitted from the
        ''' XML until a value is assigned.
        ''' </summary>
        Private xenditKeyField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property XenditKey() As String
            Get
                Return Me.xenditKeyField
            End Get
            Set
                Me.xenditKeyField = value
                Me.RaisePropertyChanged("XenditKey")
            End Set
        End Property

        ''' <summary>
        ''' Each of the seven classes declares its own PropertyChanged event and helper rather than
        ''' sharing a base class. A change to notification behavior has to be repeated in every
        ''' class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Describes one asset by its code and name, a free-text Location, and the ID and name of the
    ''' property, building and floor it belongs to. Each of those three levels pairs an Id string
    ''' with a Nm string in adjacent Order positions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class AssetDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private coIdField As String

        Private assetCdField As String

        Private assetNmField As String

        Private locationField As String

        Private propIdField As String

        Private propNmField As String

        Private bldIdField As String

        Private bldNmField As String

        Private flrIdField As String

        Private flrNmField As String

        ''' <summary>
        ''' CoId has Order 0 in every class that declares it (CompanyDTO, AssetDTO and LocationDTO),
        ''' so it is always the first element those types write.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                Return Me.coIdField
            End Get
            Set
                Me.coIdField = value
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AssetCd() As String
            Get
                Return Me.assetCdField
            End Get
            Set
                Me.assetCdField = value
                Me.RaisePropertyChanged("AssetCd")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AssetNm() As String
            Get
                Return Me.assetNmField
            End Get
            Set
                Me.assetNmField = value
                Me.RaisePropertyChanged("AssetNm")
            End Set
        End Property

        ''' <summary>
        ''' Location here is a plain string, not a LocationDTO. No member of AssetDTO refers to that
        ''' class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
                Me.RaisePropertyChanged("Location")
            End Set
        End Property

        ''' <summary>
        ''' The hierarchy fields run from Order 4 to 9 as property, building and floor, with each Id
        ''' immediately before its Nm. Inserting a field between them shifts every later position.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PropId() As String
            Get
                Return Me.propIdField
            End Get
            Set
                Me.propIdField = value
                Me.RaisePropertyChanged("PropId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property PropNm() As String
            Get
                Return Me.propNmField
            End Get
            Set
                Me.propNmField = value
                Me.RaisePropertyChanged("PropNm")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property BldId() As String
            Get
                Return Me.bldIdField
            End Get
            Set
                Me.bldIdField = value
                Me.RaisePropertyChanged("BldId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property BldNm() As String
            Get
                Return Me.bldNmField
            End Get
            Set
                Me.bldNmField = value
                Me.RaisePropertyChanged("BldNm")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property FlrId() As String
            Get
                Return Me.flrIdField
            End Get
            Set
                Me.flrIdField = value
                Me.RaisePropertyChanged("FlrId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property FlrNm() As String
            Get
                Return Me.flrNmField
            End Get
            Set
                Me.flrNmField = value
                Me.RaisePropertyChanged("FlrNm")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The helper is Protected rather than Private, so a derived class can raise the same event
        ''' for properties it adds.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds one location record: a company ID, a location code and name, and a description,
    ''' serialized in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class LocationDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private coIdField As String

        ''' <summary>
        ''' AsLocCd and AsLocNm are the element names as they stand. The serializer matches them by
        ''' exact spelling, including case.
        ''' </summary>
        Private asLocCdField As String

        Private asLocNmField As String

        Private locDescpField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                Return Me.coIdField
            End Get
            Set
                Me.coIdField = value
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AsLocCd() As String
            Get
                Return Me.asLocCdField
            End Get
            Set
                Me.asLocCdField = value
                Me.RaisePropertyChanged("AsLocCd")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AsLocNm() As String
            Get
                Return Me.asLocNmField
            End Get
            Set
                Me.asLocNmField = value
                Me.RaisePropertyChanged("AsLocNm")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property LocDescp() As String
            Get
                Return Me.locDescpField
            End Get
            Set
                Me.locDescpField = value
                Me.RaisePropertyChanged("LocDescp")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Pairs a Status string with a Message string. Neither is parsed or checked here, so any
    ''' meaning given to particular Status values belongs to the code that reads them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class StatusHDDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Status is a string rather than a Boolean or enum, so any text the service sends is kept
        ''' as-is instead of failing deserialization.
        ''' </summary>
        Private statusField As String

        Private messageField As String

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

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Describes one payment channel: the owning company and mall, the payment method's code and
    ''' name, the channel's ID and name, and an ImageFile string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ChannelDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' ChannelDTO and MallDTO use CompanyId where CompanyDTO, AssetDTO and LocationDTO use
        ''' CoId. These produce different XML element names, so the two spellings cannot be swapped
        ''' without changing what the service receives.
        ''' </summary>
        Private companyIdField As String

        ''' <summary>
        ''' CompanyId and MallId sit at Order 0 and 1 here, the same names and positions they have
        ''' in MallDTO.
        ''' </summary>
        Private mallIdField As String

        Private paymentMethodCodeField As String

        Private paymentMethodNameField As String

        Private channelIdField As String

        Private channelNameField As String

        ''' <summary>
        ''' ImageFile is kept as a plain string. Nothing here opens, checks or resolves it.
        ''' </summary>
        Private imageFileField As String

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
        Public Property MallId() As String
            Get
                Return Me.mallIdField
            End Get
            Set
                Me.mallIdField = value
                Me.RaisePropertyChanged("MallId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PaymentMethodCode() As String
            Get
                Return Me.paymentMethodCodeField
            End Get
            Set
                Me.paymentMethodCodeField = value
                Me.RaisePropertyChanged("PaymentMethodCode")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property PaymentMethodName() As String
            Get
                Return Me.paymentMethodNameField
            End Get
            Set
                Me.paymentMethodNameField = value
                Me.RaisePropertyChanged("PaymentMethodName")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ChannelId() As String
            Get
                Return Me.channelIdField
            End Get
            Set
                Me.channelIdField = value
                Me.RaisePropertyChanged("ChannelId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property ChannelName() As String
            Get
                Return Me.channelNameField
            End Get
            Set
                Me.channelNameField = value
                Me.RaisePropertyChanged("ChannelName")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property ImageFile() As String
            Get
                Return Me.imageFileField
            End Get
            Set
                Me.imageFileField = value
                Me.RaisePropertyChanged("ImageFile")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Holds one mall record under a company: its ID, name and a SharedKey string, all serialized
    ''' as plain elements in the order below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MallDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private companyIdField As String

        Private mallIdField As String

        Private mallNmField As String

        Private sharedKeyField As String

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
        Public Property MallId() As String
            Get
                Return Me.mallIdField
            End Get
            Set
                Me.mallIdField = value
                Me.RaisePropertyChanged("MallId")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property MallNm() As String
            Get
                Return Me.mallNmField
            End Get
            Set
                Me.mallNmField = value
                Me.RaisePropertyChanged("MallNm")
            End Set
        End Property

        ''' <summary>
        ''' SharedKey is the last element of the mall record. Like every field here, it is set and
        ''' read with no checks and written into the XML as stored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property SharedKey() As String
            Get
                Return Me.sharedKeyField
            End Get
            Set
                Me.sharedKeyField = value
                Me.RaisePropertyChanged("SharedKey")
            End Set
        End Property

        ''' <summary>
        ''' As in the other classes, listeners attach per instance. Swapping in a new MallDTO object
        ''' requires reattaching handlers to it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
