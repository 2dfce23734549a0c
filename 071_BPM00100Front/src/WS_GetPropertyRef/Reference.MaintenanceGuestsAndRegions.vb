Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class PreventiveMaintenanceDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every backing field starts as Nothing and stays Nothing when its element is absent from
        ''' the incoming XML, so readers must handle null as well as empty strings.
        ''' </summary>
        Private coIdField As String
        
        Private assetCodeField As String
        
        Private assetnameField As String
        
        Private locationField As String
        
        Private propertyIdField As String
        
        Private propertyNameField As String
        
        Private buildingIdField As String
        
        Private buildingNameField As String
        
        Private floorIdField As String
        
        Private floorNameField As String
        
        Private unitIdField As String
        
        Private aunitIdField As String
        
        Private descriptionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' Returns the stored value unchanged; no default is substituted when it is
                ' Nothing.
                Return Me.coIdField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads CoId
                ' from inside PropertyChanged sees the new value rather than the old one.
                Me.coIdField = value
                ' Fires on every assignment, including one that repeats the current value, because
                ' no comparison comes first. The literal must match the property name exactly, or
                ' bound controls will not refresh.
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AssetCode() As String
            Get
                ' AssetCode is element 1. Once any member carries an Order, XmlSerializer requires
                ' every serialized public member of the class to carry one, so a new property
                ' needs its own unique Order value or building the serializer fails.
                Return Me.assetCodeField
            End Get
            Set
                Me.assetCodeField = value
                Me.RaisePropertyChanged("AssetCode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Assetname() As String
            Get
                ' Assetname keeps its lower-case n as the XML element name too, so incoming data
                ' must use that exact spelling; element matching is case-sensitive.
                Return Me.assetnameField
            End Get
            Set
                Me.assetnameField = value
                Me.RaisePropertyChanged("Assetname")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Location() As String
            Get
                ' Location is a single free-text string, separate from the property, building,
                ' floor and unit identifier fields that follow.
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
                Me.RaisePropertyChanged("Location")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property PropertyId() As String
            Get
                ' PropertyId here and PropertyName below are independent strings; nothing keeps a
                ' name consistent with its identifier.
                Return Me.propertyIdField
            End Get
            Set
                Me.propertyIdField = value
                Me.RaisePropertyChanged("PropertyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property PropertyName() As String
            Get
                Return Me.propertyNameField
            End Get
            Set
                Me.propertyNameField = value
                Me.RaisePropertyChanged("PropertyName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property BuildingId() As String
            Get
                Return Me.buildingIdField
            End Get
            Set
                ' Assigning the same building through two instances raises events on each instance
                ' separately; notifications never cross objects.
                Me.buildingIdField = value
                Me.RaisePropertyChanged("BuildingId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property BuildingName() As String
            Get
                Return Me.buildingNameField
            End Get
            Set
                Me.buildingNameField = value
                Me.RaisePropertyChanged("BuildingName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property FloorId() As String
            Get
                ' FloorId is held as text, so an identifier such as "01" keeps its leading zero,
                ' which a numeric type would drop.
                Return Me.floorIdField
            End Get
            Set
                Me.floorIdField = value
                Me.RaisePropertyChanged("FloorId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property FloorName() As String
            Get
                Return Me.floorNameField
            End Get
            Set
                Me.floorNameField = value
                Me.RaisePropertyChanged("FloorName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property UnitId() As String
            Get
                Return Me.unitIdField
            End Get
            Set
                ' UnitId and AunitId are distinct elements with Order 10 and 11. Swapping their
                ' Order values would swap their positions in the serialized output.
                Me.unitIdField = value
                Me.RaisePropertyChanged("UnitId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property AunitId() As String
            Get
                Return Me.aunitIdField
            End Get
            Set
                Me.aunitIdField = value
                Me.RaisePropertyChanged("AunitId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property Description() As String
            Get
                ' Description has the highest Order, 12, so it is the last element written for
                ' this type.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
                Me.RaisePropertyChanged("Description")
            End Set
        End Property
        
        ''' <summary>
        ''' Binding frameworks subscribe through the INotifyPropertyChanged interface this event
        ''' implements; each instance has its own handler list.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise notifications for properties it adds. It accepts
        ''' any string and does not check that the name belongs to a real property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is this instance. RaiseEvent does nothing when no handler is attached, so
            ' setters called during deserialization, before any binding exists, only store values.
            ' A new args object is allocated on each call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class GuestDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Record of eighteen strings, Order 0 to 17, pairing a location and customer with a
        ''' message: number, status, receipt date and time, attention fields, sender, text,
        ''' priority, and closing fields. It is laid out like the other classes here: backing
        ''' fields, ordered public properties that notify on set, and a private change event.
        ''' </summary>
        Private coIdField As String
        
        Private propertyIdField As String
        
        Private buildingIdField As String
        
        Private unitIdField As String
        
        ''' <summary>
        ''' CustomerId and CustomerName are separate fields; setting one does not clear or update
        ''' the other.
        ''' </summary>
        Private customerIdField As String
        
        Private customerNameField As String
        
        Private agreementField As String
        
        ''' <summary>
        ''' MessageNo is text, so its ordering follows string rules: "10" sorts before "9" under
        ''' ordinal comparison.
        ''' </summary>
        Private messageNoField As String
        
        Private messageStatusField As String
        
        Private receiveDateField As String
        
        Private receiveTimeField As String
        
        Private receiveAttentionField As String
        
        Private attentionNameField As String
        
        Private fromPersonField As String
        
        Private messageField As String
        
        Private priorityField As String
        
        Private closeByField As String
        
        Private closeDateField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' As in every class here, reading a property never raises an event; only setters
                ' do.
                Return Me.coIdField
            End Get
            Set
                Me.coIdField = value
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PropertyId() As String
            Get
                Return Me.propertyIdField
            End Get
            Set
                Me.propertyIdField = value
                Me.RaisePropertyChanged("PropertyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property BuildingId() As String
            Get
                Return Me.buildingIdField
            End Get
            Set
                ' The setter has no guard against Nothing; assigning Nothing stores it and still
                ' raises the BuildingId notification.
                Me.buildingIdField = value
                Me.RaisePropertyChanged("BuildingId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property UnitId() As String
            Get
                Return Me.unitIdField
            End Get
            Set
                Me.unitIdField = value
                Me.RaisePropertyChanged("UnitId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property CustomerId() As String
            Get
                Return Me.customerIdField
            End Get
            Set
                Me.customerIdField = value
                Me.RaisePropertyChanged("CustomerId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CustomerName() As String
            Get
                Return Me.customerNameField
            End Get
            Set
                Me.customerNameField = value
                Me.RaisePropertyChanged("CustomerName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Agreement() As String
            Get
                Return Me.agreementField
            End Get
            Set
                Me.agreementField = value
                Me.RaisePropertyChanged("Agreement")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property MessageNo() As String
            Get
                ' Returns whatever the service or caller last stored, with no formatting or
                ' padding applied.
                Return Me.messageNoField
            End Get
            Set
                Me.messageNoField = value
                Me.RaisePropertyChanged("MessageNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property MessageStatus() As String
            Get
                ' MessageStatus is free text; no set of allowed status values is enforced here.
                Return Me.messageStatusField
            End Get
            Set
                Me.messageStatusField = value
                Me.RaisePropertyChanged("MessageStatus")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property ReceiveDate() As String
            Get
                ' Date and time arrive as two separate strings with no parsing, so combining them
                ' into a DateTime and rejecting bad formats are the caller's job; an unparsable
                ' value is stored as given.
                Return Me.receiveDateField
            End Get
            Set
                Me.receiveDateField = value
                Me.RaisePropertyChanged("ReceiveDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property ReceiveTime() As String
            Get
                Return Me.receiveTimeField
            End Get
            Set
                ' Setting ReceiveTime raises only its own notification; a view that displays date
                ' and time together must listen for both names.
                Me.receiveTimeField = value
                Me.RaisePropertyChanged("ReceiveTime")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property ReceiveAttention() As String
            Get
                ' ReceiveAttention and AttentionName are independent elements, Order 11 and 12,
                ' and nothing keeps them consistent.
                Return Me.receiveAttentionField
            End Get
            Set
                Me.receiveAttentionField = value
                Me.RaisePropertyChanged("ReceiveAttention")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property AttentionName() As String
            Get
                Return Me.attentionNameField
            End Get
            Set
                Me.attentionNameField = value
                Me.RaisePropertyChanged("AttentionName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property FromPerson() As String
            Get
                Return Me.fromPersonField
            End Get
            Set
                Me.fromPersonField = value
                Me.RaisePropertyChanged("FromPerson")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property Message() As String
            Get
                ' Message may hold any length of text; nothing here truncates it.
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
                Me.RaisePropertyChanged("Message")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property Priority() As String
            Get
                ' Priority is a string, so sorting by it is textual: "2" sorts after "10" under
                ' ordinal comparison unless the caller converts it first.
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
                Me.RaisePropertyChanged("Priority")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property CloseBy() As String
            Get
                Return Me.closeByField
            End Get
            Set
                ' CloseBy and CloseDate are set independently; an instance can hold one without
                ' the other.
                Me.closeByField = value
                Me.RaisePropertyChanged("CloseBy")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property CloseDate() As String
            Get
                Return Me.closeDateField
            End Get
            Set
                ' CloseDate has the highest Order, 17, so it is written last.
                Me.closeDateField = value
                Me.RaisePropertyChanged("CloseDate")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared separately in each class; a handler attached to a GuestDTO receives only that
        ''' object's notifications.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The property name travels in the args, and handlers tell which field changed by
            ' reading PropertyName from them.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CustomerMappingDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Record of twenty-three strings, Order 0 to 22, holding a customer's identifiers, names,
        ''' identity document, birthday, relationship, postal address, three phone slots, two email
        ''' slots, title and CustPass. State and Country are plain text, and nothing in these
        ''' classes ties them to StateDTO or CountryDTO records.
        ''' </summary>
        Private coIdField As String
        
        ''' <summary>
        ''' Id and MapCustomerId are separate elements, Order 1 and 3; nothing here checks or links
        ''' their values.
        ''' </summary>
        Private idField As String
        
        Private nameField As String
        
        Private mapCustomerIdField As String
        
        Private fullNameField As String
        
        Private nickNameField As String
        
        Private idTypeField As String
        
        Private idNoField As String
        
        Private placeField As String
        
        Private birthdayField As String
        
        Private relationshipField As String
        
        Private addressField As String
        
        Private cityField As String
        
        Private stateField As String
        
        Private countryField As String
        
        Private zipCodeField As String
        
        Private phone1Field As String
        
        Private phone2Field As String
        
        Private phone3Field As String
        
        Private email1Field As String
        
        Private email2Field As String
        
        Private titleField As String
        
        Private custPassField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' Like the other classes, this one has no constructor logic, so a new instance
                ' holds Nothing in all twenty-three fields until setters run.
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
                ' Name, FullName and NickName are independent; setting FullName does not derive or
                ' update the others.
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
                Me.RaisePropertyChanged("Name")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property MapCustomerId() As String
            Get
                Return Me.mapCustomerIdField
            End Get
            Set
                Me.mapCustomerIdField = value
                Me.RaisePropertyChanged("MapCustomerId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NickName() As String
            Get
                Return Me.nickNameField
            End Get
            Set
                Me.nickNameField = value
                Me.RaisePropertyChanged("NickName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property IdType() As String
            Get
                ' IdType and IdNo are stored as given; no validation of the document number
                ' against its type happens here.
                Return Me.idTypeField
            End Get
            Set
                Me.idTypeField = value
                Me.RaisePropertyChanged("IdType")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property IdNo() As String
            Get
                Return Me.idNoField
            End Get
            Set
                Me.idNoField = value
                Me.RaisePropertyChanged("IdNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Place() As String
            Get
                Return Me.placeField
            End Get
            Set
                Me.placeField = value
                Me.RaisePropertyChanged("Place")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property Birthday() As String
            Get
                ' Birthday is a string, so no date range or format is checked and an empty value
                ' is accepted.
                Return Me.birthdayField
            End Get
            Set
                Me.birthdayField = value
                Me.RaisePropertyChanged("Birthday")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property Relationship() As String
            Get
                ' Relationship is free text with no fixed list of values.
                Return Me.relationshipField
            End Get
            Set
                Me.relationshipField = value
                Me.RaisePropertyChanged("Relationship")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property Address() As String
            Get
                ' Address, City, State, Country and ZipCode are Order 11 to 15 and are written in
                ' that sequence.
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
                Me.RaisePropertyChanged("Address")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property State() As String
            Get
                Return Me.stateField
            End Get
            Set
                ' The backing field is named stateField, which does not clash with the StateDTO
                ' class name because it is a private member of this class.
                Me.stateField = value
                Me.RaisePropertyChanged("State")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property ZipCode() As String
            Get
                Return Me.zipCodeField
            End Get
            Set
                ' ZipCode is text, so a code such as "00501" keeps its leading zeros.
                Me.zipCodeField = value
                Me.RaisePropertyChanged("ZipCode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property Phone1() As String
            Get
                ' Phone1, Phone2 and Phone3 are fixed slots, Order 16 to 18. A fourth number needs
                ' a new property with its own Order value.
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
                Me.RaisePropertyChanged("Phone1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property Phone3() As String
            Get
                Return Me.phone3Field
            End Get
            Set
                Me.phone3Field = value
                Me.RaisePropertyChanged("Phone3")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property Email1() As String
            Get
                Return Me.email1Field
            End Get
            Set
                ' Email1 and Email2 are stored without any format check.
                Me.email1Field = value
                Me.RaisePropertyChanged("Email1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property Title() As String
            Get
                ' Title is Order 21, written after the email slots and before CustPass.
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
                Me.RaisePropertyChanged("Title")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property CustPass() As String
            Get
                Return Me.custPassField
            End Get
            Set
                Me.custPassField = value
                Me.RaisePropertyChanged("CustPass")
            End Set
        End Property
        
        ''' <summary>
        ''' Bound views of a customer subscribe here to refresh when any of the twenty-three
        ''' properties is assigned.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' With no handlers attached this is a no-op, so bulk filling of a new instance costs
            ' only the allocation of the args objects.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class StateDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Two-string pair of StateCode and StateName, Order 0 and 1, suited to lookup lists where
        ''' the code is the stored value and the name is shown.
        ''' </summary>
        Private stateCodeField As String
        
        Private stateNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property StateCode() As String
            Get
                Return Me.stateCodeField
            End Get
            Set
                ' Setting the code does not update StateName; a caller changing both must assign
                ' each one, and each assignment raises its own event.
                Me.stateCodeField = value
                Me.RaisePropertyChanged("StateCode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property StateName() As String
            Get
                Return Me.stateNameField
            End Get
            Set
                Me.stateNameField = value
                ' StateName's notification is raised after the field is written, so a handler
                ' reading StateName sees the new text.
                Me.RaisePropertyChanged("StateName")
            End Set
        End Property
        
        ''' <summary>
        ''' Same notification contract as the other classes: one event for each setter call,
        ''' carrying the property's name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A fresh PropertyChangedEventArgs is created for each raise; none are cached or
            ' reused.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Public Class CountryDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Three-string country record, Order 0 to 2: a code, a full name and a short name. The
        ''' three values are independent, and none is derived from another.
        ''' </summary>
        Private countryCodeField As String
        
        Private countryNameField As String
        
        Private countryShortNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CountryCode() As String
            Get
                Return Me.countryCodeField
            End Get
            Set
                ' Stores the code exactly as given; no case folding or trimming is applied, so
                ' "us" and "US" remain different values.
                Me.countryCodeField = value
                Me.RaisePropertyChanged("CountryCode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CountryName() As String
            Get
                Return Me.countryNameField
            End Get
            Set
                Me.countryNameField = value
                Me.RaisePropertyChanged("CountryName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CountryShortName() As String
            Get
                ' CountryShortName is the last element, Order 2, and an absent element leaves it
                ' Nothing.
                Return Me.countryShortNameField
            End Get
            Set
                ' Assigning a short name does not touch CountryName; each of the three properties
                ' notifies only under its own name.
                Me.countryShortNameField = value
                Me.RaisePropertyChanged("CountryShortName")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged.PropertyChanged, so an INotifyPropertyChanged
        ''' reference to a CountryDTO reaches this same event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Every setter in this class routes through this one call, so any change to how
            ' notifications are raised applies to all three properties at once.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
