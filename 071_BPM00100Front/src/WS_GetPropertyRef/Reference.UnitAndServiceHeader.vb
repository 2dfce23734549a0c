' Declares two XML-serializable data carriers for a web service reference: UnitDTO with 21 values
' describing one unit, and CSHeaderDTO with 66 values describing one call header. Each public
' property wraps a private backing field. XmlSerializer writes the elements in the sequence given
' by each XmlElement Order and calls the setters when it builds an object from a response. Every
' setter stores its value and then raises PropertyChanged with the property's name, so bound
' controls or other listeners see each assignment. The two classes share no state and need no call
' order beyond assigning properties before the object is serialized.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace WS_GetPropertyRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Partial Public Class UnitDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields hold the raw values with no conversion. String fields start as Nothing
        ''' and the Double fields start as 0 until a setter or the deserializer assigns them.
        ''' Runtime formatters that honour SerializableAttribute copy these fields, not the
        ''' properties.
        ''' </summary>
        Private companyIdField As String
        
        Private propertyIdField As String
        
        Private buildingIdField As String
        
        Private floorIdField As String
        
        Private unitIdField As String
        
        ''' <summary>
        ''' Kept separate from unitIdField; nothing in this class links the two values or keeps them
        ''' consistent.
        ''' </summary>
        Private aUnitIdField As String
        
        Private unitTypeField As String
        
        Private unitCateField As String
        
        Private leaseStatusField As String
        
        Private strataStatusField As String
        
        Private unitNameField As String
        
        Private agreementNoField As String
        
        Private ownerIdField As String
        
        Private ownerNameField As String
        
        Private tenantIdField As String
        
        Private tenantNameField As String
        
        ''' <summary>
        ''' Dates are held as plain text with no parsing. Any format the service sends is passed
        ''' through unchanged, and comparing two of them is a string comparison, not a date
        ''' comparison.
        ''' </summary>
        Private startDateField As String
        
        Private endDateField As String
        
        ''' <summary>
        ''' This is a value type, so it is never Nothing. The serializer always writes an element
        ''' for it, even when the value is 0. After deserialization, a missing element and an
        ''' explicit 0 both read back as 0.
        ''' </summary>
        Private occupiableAreaField As Double
        
        Private commonAreaField As Double
        
        ''' <summary>
        ''' Held as opaque text; the class never reads or interprets it.
        ''' </summary>
        Private httpUploadField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CompanyId() As String
            Get
                ' Returns the field exactly as stored, with no defaulting. If an element was
                ' absent from the received XML, this reads back as Nothing.
                Return Me.companyIdField
            End Get
            Set
                ' The value is stored before the event is raised, so a handler that reads
                ' CompanyId while responding already sees the new value.
                Me.companyIdField = value
                ' This literal must match the property name exactly, because listeners filter on
                ' it. Renaming the property without changing the string silently stops change
                ' notifications for it.
                Me.RaisePropertyChanged("CompanyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PropertyId() As String
            Get
                ' PropertyId is element 1 in the written sequence. Once any member carries an
                ' Order, XmlSerializer rejects the type unless every serialized member has one, so
                ' a new property here needs the next number, 21.
                Return Me.propertyIdField
            End Get
            Set
                ' A null assignment is accepted as is. The serializer then leaves this element out
                ' of the output instead of writing an empty one.
                Me.propertyIdField = value
                ' The event fires on every assignment, even when the new value equals the old one,
                ' because nothing compares the two before raising.
                Me.RaisePropertyChanged("PropertyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property BuildingId() As String
            Get
                ' A plain read with no side effects, so it can be called freely from handlers of
                ' the event raised by the setters.
                Return Me.buildingIdField
            End Get
            Set
                Me.buildingIdField = value
                ' A handler attached to PropertyChanged runs synchronously inside this setter, so
                ' any exception it throws escapes from the assignment.
                Me.RaisePropertyChanged("BuildingId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property FloorId() As String
            Get
                Return Me.floorIdField
            End Get
            Set
                Me.floorIdField = value
                Me.RaisePropertyChanged("FloorId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property UnitId() As String
            Get
                ' The getter is independent of AUnitId; the class derives neither value from the
                ' other.
                Return Me.unitIdField
            End Get
            Set
                Me.unitIdField = value
                Me.RaisePropertyChanged("UnitId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property AUnitId() As String
            Get
                Return Me.aUnitIdField
            End Get
            Set
                ' Storing a value here does not touch unitIdField; each setter changes exactly one
                ' backing field.
                Me.aUnitIdField = value
                Me.RaisePropertyChanged("AUnitId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property UnitType() As String
            Get
                Return Me.unitTypeField
            End Get
            Set
                ' Stored as text with no check against any list of allowed values, so any string
                ' the caller or the service supplies is kept.
                Me.unitTypeField = value
                Me.RaisePropertyChanged("UnitType")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property UnitCate() As String
            Get
                Return Me.unitCateField
            End Get
            Set
                Me.unitCateField = value
                ' Each notification carries only the name, never the old or new value. A listener
                ' that needs the value reads it back through the getter.
                Me.RaisePropertyChanged("UnitCate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property LeaseStatus() As String
            Get
                Return Me.leaseStatusField
            End Get
            Set
                Me.leaseStatusField = value
                ' Listeners can update each field independently because every property raises its
                ' own name; the class never raises a single notification for a batch of changes.
                Me.RaisePropertyChanged("LeaseStatus")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property StrataStatus() As String
            Get
                Return Me.strataStatusField
            End Get
            Set
                Me.strataStatusField = value
                Me.RaisePropertyChanged("StrataStatus")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property UnitName() As String
            Get
                Return Me.unitNameField
            End Get
            Set
                ' No trimming or length check, so the text is kept exactly as assigned, including
                ' surrounding spaces.
                Me.unitNameField = value
                Me.RaisePropertyChanged("UnitName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property AgreementNo() As String
            Get
                Return Me.agreementNoField
            End Get
            Set
                ' Deserialization goes through this setter too. The event still fires at that
                ' point, but no handler can be attached yet to an object the serializer has only
                ' just created.
                Me.agreementNoField = value
                Me.RaisePropertyChanged("AgreementNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property OwnerId() As String
            Get
                Return Me.ownerIdField
            End Get
            Set
                Me.ownerIdField = value
                ' Changing OwnerId does not update OwnerName; the caller must keep the pair
                ' consistent.
                Me.RaisePropertyChanged("OwnerId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property OwnerName() As String
            Get
                Return Me.ownerNameField
            End Get
            Set
                Me.ownerNameField = value
                Me.RaisePropertyChanged("OwnerName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property TenantId() As String
            Get
                Return Me.tenantIdField
            End Get
            Set
                Me.tenantIdField = value
                ' The same rule applies as for the owner pair: TenantId and TenantName are set
                ' independently and never checked against each other.
                Me.RaisePropertyChanged("TenantId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property TenantName() As String
            Get
                Return Me.tenantNameField
            End Get
            Set
                Me.tenantNameField = value
                Me.RaisePropertyChanged("TenantName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property StartDate() As String
            Get
                ' Returned as raw text. Callers that need a date must parse it themselves and
                ' handle text that does not parse.
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
                Me.RaisePropertyChanged("StartDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property EndDate() As String
            Get
                Return Me.endDateField
            End Get
            Set
                ' Nothing checks that EndDate falls after StartDate, because both are unparsed
                ' strings.
                Me.endDateField = value
                Me.RaisePropertyChanged("EndDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property OccupiableArea() As Double
            Get
                ' XmlSerializer writes Double values in culture-invariant form, so 1234.5 becomes
                ' "1234.5" even on a machine that uses a decimal comma.
                Return Me.occupiableAreaField
            End Get
            Set
                ' Any Double is accepted, including negative values and NaN; the setter stores it
                ' without a range check.
                Me.occupiableAreaField = value
                Me.RaisePropertyChanged("OccupiableArea")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property CommonArea() As Double
            Get
                ' CommonArea is independent; the class computes no total from it and
                ' OccupiableArea.
                Return Me.commonAreaField
            End Get
            Set
                Me.commonAreaField = value
                ' Whole-value assignment is the only way to change the value, so each change
                ' raises exactly one notification.
                Me.RaisePropertyChanged("CommonArea")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property HttpUpload() As String
            Get
                Return Me.httpUploadField
            End Get
            Set
                ' HttpUpload is the last element, Order 20, so it is written after every other
                ' element of UnitDTO.
                Me.httpUploadField = value
                Me.RaisePropertyChanged("HttpUpload")
            End Set
        End Property
        
        ''' <summary>
        ''' Implementing the interface event lets binding code find notifications through
        ''' INotifyPropertyChanged. When no handler is attached, RaiseEvent does nothing, so the
        ''' setters need no null check.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Being Protected lets other parts of this partial class, or subclasses, raise
        ''' notifications for values they compute. The sender is always Me, so a shared handler can
        ''' tell which instance changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new event-args object is built on each call and the handlers run on the calling
            ' thread before this method returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://tempuri.org/")>  _
    Partial Public Class CSHeaderDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' UnitDTO and CSHeaderDTO both have a field with this name, but each instance keeps its
        ''' own copy and the classes share no state.
        ''' </summary>
        Private companyIdField As String
        
        Private callNoField As String
        
        Private callerNameField As String
        
        Private ownerNameField As String
        
        Private tenantIdField As String
        
        Private tenantNameField As String
        
        ''' <summary>
        ''' The call date and call time are stored as two separate strings. No combined date-time
        ''' value exists, so ordering two calls means comparing both parts.
        ''' </summary>
        Private callDateField As String
        
        Private callTimeField As String
        
        Private receivedByField As String
        
        Private propertyIdField As String
        
        Private propertyNameField As String
        
        Private buildingIdField As String
        
        Private buildingNameField As String
        
        Private floorIdField As String
        
        Private floorNameField As String
        
        ''' <summary>
        ''' Named unitField, unlike the unitIdField in UnitDTO; the two classes are not linked by
        ''' any code here.
        ''' </summary>
        Private unitField As String
        
        Private callerCateIdField As String
        
        Private callerCateField As String
        
        Private descriptionField As String
        
        Private callTypeIdField As String
        
        Private callTypeNameField As String
        
        ''' <summary>
        ''' This is the only Integer field. It defaults to 0, and a missing element also reads back
        ''' as 0.
        ''' </summary>
        Private sLAField As Integer
        
        ''' <summary>
        ''' Four parallel string fields that are not held in an array. Adding a fifth means adding a
        ''' field, a property and a new Order value.
        ''' </summary>
        Private sLACate1Field As String
        
        Private sLACate2Field As String
        
        Private sLACate3Field As String
        
        Private sLACate4Field As String
        
        Private approvedByField As String
        
        Private approvedPosField As String
        
        Private approvedDateField As String
        
        Private chargeField As String
        
        Private invNoField As String
        
        Private invDateField As String
        
        ''' <summary>
        ''' A Double held separately from invoiceAmountField; setting one never changes the other.
        ''' </summary>
        Private amountField As Double
        
        Private currencyField As String
        
        Private taxCodeField As String
        
        Private assignedDateField As String
        
        Private assignedTimeField As String
        
        Private inspectedByField As String
        
        Private inspectedDateField As String
        
        Private acceptedByField As String
        
        Private acceptedDateField As String
        
        ''' <summary>
        ''' Status is free text; no transition rules are enforced between values.
        ''' </summary>
        Private statusField As String
        
        Private actualStartDateField As String
        
        Private actualStartTimeField As String
        
        Private actualEndDateField As String
        
        Private actualEndTimeField As String
        
        ''' <summary>
        ''' Three image file fields, each a separate string that may be Nothing on its own. Nothing
        ''' here requires them to be filled in order.
        ''' </summary>
        Private imageFileField As String
        
        Private imageFile2Field As String
        
        Private imageFile3Field As String
        
        Private solutionField As String
        
        Private planStartDateField As String
        
        Private planStartTimeField As String
        
        Private planEndDateField As String
        
        Private planEndTimeField As String
        
        ''' <summary>
        ''' Stored independently of invNoField; the class keeps both and copies neither into the
        ''' other.
        ''' </summary>
        Private invoiceNoField As String
        
        Private invoiceAmountField As Double
        
        Private invoiceGroupNoField As String
        
        Private invoiceDeptCdField As String
        
        Private emplIdField As String
        
        Private emplNmField As String
        
        Private assetCdField As String
        
        Private assetNmField As String
        
        Private locationField As String
        
        ''' <summary>
        ''' These fields mirror the ImageFile group: three independent strings with consecutive
        ''' Order values, 63 to 65.
        ''' </summary>
        Private imgSol1Field As String
        
        Private imgSol2Field As String
        
        Private imgSol3Field As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CompanyId() As String
            Get
                ' CompanyId is element 0 in this class too. The Order numbering restarts for each
                ' type, so the two classes can be changed independently.
                Return Me.companyIdField
            End Get
            Set
                ' The same store-then-notify pattern is used as in UnitDTO, so handlers always
                ' read the updated value.
                Me.companyIdField = value
                ' The string is passed as is; a misspelling here would raise the event with a name
                ' that no property has.
                Me.RaisePropertyChanged("CompanyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property CallNo() As String
            Get
                ' Returns Nothing until CallNo is set, because the field has no initializer.
                Return Me.callNoField
            End Get
            Set
                Me.callNoField = value
                Me.RaisePropertyChanged("CallNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CallerName() As String
            Get
                Return Me.callerNameField
            End Get
            Set
                ' No trimming or normalizing is done, so the value is serialized exactly as
                ' assigned.
                Me.callerNameField = value
                Me.RaisePropertyChanged("CallerName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property OwnerName() As String
            Get
                Return Me.ownerNameField
            End Get
            Set
                Me.ownerNameField = value
                Me.RaisePropertyChanged("OwnerName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property TenantName() As String
            Get
                Return Me.tenantNameField
            End Get
            Set
                Me.tenantNameField = value
                Me.RaisePropertyChanged("TenantName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property CallDate() As String
            Get
                ' Raw text is returned; any format checks belong to whoever consumes it.
                Return Me.callDateField
            End Get
            Set
                Me.callDateField = value
                Me.RaisePropertyChanged("CallDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property CallTime() As String
            Get
                ' Returned separately from CallDate, so a caller that needs a point in time must
                ' combine the two strings itself.
                Return Me.callTimeField
            End Get
            Set
                Me.callTimeField = value
                Me.RaisePropertyChanged("CallTime")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property ReceivedBy() As String
            Get
                Return Me.receivedByField
            End Get
            Set
                Me.receivedByField = value
                Me.RaisePropertyChanged("ReceivedBy")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
        Public Property FloorId() As String
            Get
                Return Me.floorIdField
            End Get
            Set
                Me.floorIdField = value
                Me.RaisePropertyChanged("FloorId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
        Public Property Unit() As String
            Get
                ' Unit is a single string, while the property and building parts each have an Id
                ' and a Name property.
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
                Me.RaisePropertyChanged("Unit")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
        Public Property CallerCateId() As String
            Get
                Return Me.callerCateIdField
            End Get
            Set
                Me.callerCateIdField = value
                Me.RaisePropertyChanged("CallerCateId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
        Public Property CallerCate() As String
            Get
                Return Me.callerCateField
            End Get
            Set
                Me.callerCateField = value
                Me.RaisePropertyChanged("CallerCate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=18)>  _
        Public Property Description() As String
            Get
                ' The description may hold any text. XmlSerializer escapes characters such as "<"
                ' and "&" when it writes the element, so callers need not encode them.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
                Me.RaisePropertyChanged("Description")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=19)>  _
        Public Property CallTypeId() As String
            Get
                Return Me.callTypeIdField
            End Get
            Set
                Me.callTypeIdField = value
                Me.RaisePropertyChanged("CallTypeId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=20)>  _
        Public Property CallTypeName() As String
            Get
                Return Me.callTypeNameField
            End Get
            Set
                Me.callTypeNameField = value
                Me.RaisePropertyChanged("CallTypeName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=21)>  _
        Public Property SLA() As Integer
            Get
                ' Returns the stored Integer, or 0 if it was never set or the element was missing.
                Return Me.sLAField
            End Get
            Set
                ' On deserialization, the element text must parse as an integer through
                ' XmlConvert. For example, "3" gives 3, while "3.5" or empty text makes
                ' deserialization fail.
                Me.sLAField = value
                ' The notification name is the all-capital "SLA", matching the property rather
                ' than the field spelling sLAField.
                Me.RaisePropertyChanged("SLA")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=22)>  _
        Public Property SLACate1() As String
            Get
                Return Me.sLACate1Field
            End Get
            Set
                ' Each of the four SLACate properties raises its own name, so a listener watching
                ' one is not triggered by the others.
                Me.sLACate1Field = value
                Me.RaisePropertyChanged("SLACate1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=23)>  _
        Public Property SLACate2() As String
            Get
                Return Me.sLACate2Field
            End Get
            Set
                Me.sLACate2Field = value
                Me.RaisePropertyChanged("SLACate2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property SLACate3() As String
            Get
                Return Me.sLACate3Field
            End Get
            Set
                Me.sLACate3Field = value
                Me.RaisePropertyChanged("SLACate3")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property SLACate4() As String
            Get
                Return Me.sLACate4Field
            End Get
            Set
                Me.sLACate4Field = value
                Me.RaisePropertyChanged("SLACate4")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property ApprovedBy() As String
            Get
                Return Me.approvedByField
            End Get
            Set
                Me.approvedByField = value
                Me.RaisePropertyChanged("ApprovedBy")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=27)>  _
        Public Property ApprovedPos() As String
            Get
                Return Me.approvedPosField
            End Get
            Set
                Me.approvedPosField = value
                Me.RaisePropertyChanged("ApprovedPos")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property ApprovedDate() As String
            Get
                Return Me.approvedDateField
            End Get
            Set
                Me.approvedDateField = value
                Me.RaisePropertyChanged("ApprovedDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=29)>  _
        Public Property Charge() As String
            Get
                Return Me.chargeField
            End Get
            Set
                Me.chargeField = value
                Me.RaisePropertyChanged("Charge")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=30)>  _
        Public Property InvNo() As String
            Get
                Return Me.invNoField
            End Get
            Set
                Me.invNoField = value
                Me.RaisePropertyChanged("InvNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=31)>  _
        Public Property InvDate() As String
            Get
                Return Me.invDateField
            End Get
            Set
                Me.invDateField = value
                Me.RaisePropertyChanged("InvDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=32)>  _
        Public Property Amount() As Double
            Get
                ' Returns 0 by default, so an unset Amount is written to the XML as 0, not left
                ' out.
                Return Me.amountField
            End Get
            Set
                ' The value is stored without rounding, so binary floating-point values such as
                ' 0.1 are kept exactly as the Double holds them.
                Me.amountField = value
                Me.RaisePropertyChanged("Amount")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=33)>  _
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
                Me.RaisePropertyChanged("Currency")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=34)>  _
        Public Property TaxCode() As String
            Get
                Return Me.taxCodeField
            End Get
            Set
                Me.taxCodeField = value
                Me.RaisePropertyChanged("TaxCode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=35)>  _
        Public Property AssignedDate() As String
            Get
                Return Me.assignedDateField
            End Get
            Set
                Me.assignedDateField = value
                Me.RaisePropertyChanged("AssignedDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=36)>  _
        Public Property AssignedTime() As String
            Get
                Return Me.assignedTimeField
            End Get
            Set
                Me.assignedTimeField = value
                Me.RaisePropertyChanged("AssignedTime")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=37)>  _
        Public Property InspectedBy() As String
            Get
                Return Me.inspectedByField
            End Get
            Set
                Me.inspectedByField = value
                Me.RaisePropertyChanged("InspectedBy")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=38)>  _
        Public Property InspectedDate() As String
            Get
                Return Me.inspectedDateField
            End Get
            Set
                Me.inspectedDateField = value
                Me.RaisePropertyChanged("InspectedDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=39)>  _
        Public Property AcceptedBy() As String
            Get
                Return Me.acceptedByField
            End Get
            Set
                Me.acceptedByField = value
                Me.RaisePropertyChanged("AcceptedBy")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=40)>  _
        Public Property AcceptedDate() As String
            Get
                Return Me.acceptedDateField
            End Get
            Set
                Me.acceptedDateField = value
                Me.RaisePropertyChanged("AcceptedDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=41)>  _
        Public Property Status() As String
            Get
                ' Returned without any mapping, so callers compare against whatever codes the
                ' service sends.
                Return Me.statusField
            End Get
            Set
                ' Any string is accepted, including Nothing, which removes the Status element from
                ' the serialized output.
                Me.statusField = value
                Me.RaisePropertyChanged("Status")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=42)>  _
        Public Property ActualStartDate() As String
            Get
                Return Me.actualStartDateField
            End Get
            Set
                Me.actualStartDateField = value
                Me.RaisePropertyChanged("ActualStartDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=43)>  _
        Public Property ActualStartTime() As String
            Get
                Return Me.actualStartTimeField
            End Get
            Set
                Me.actualStartTimeField = value
                Me.RaisePropertyChanged("ActualStartTime")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=44)>  _
        Public Property ActualEndDate() As String
            Get
                Return Me.actualEndDateField
            End Get
            Set
                Me.actualEndDateField = value
                Me.RaisePropertyChanged("ActualEndDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=45)>  _
        Public Property ActualEndTime() As String
            Get
                Return Me.actualEndTimeField
            End Get
            Set
                Me.actualEndTimeField = value
                Me.RaisePropertyChanged("ActualEndTime")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=46)>  _
        Public Property ImageFile() As String
            Get
                ' ImageFile has no numeric suffix, while the following two properties carry
                ' suffixes 2 and 3. All three are separate elements with Orders 46 to 48.
                Return Me.imageFileField
            End Get
            Set
                Me.imageFileField = value
                Me.RaisePropertyChanged("ImageFile")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=47)>  _
        Public Property ImageFile2() As String
            Get
                Return Me.imageFile2Field
            End Get
            Set
                Me.imageFile2Field = value
                Me.RaisePropertyChanged("ImageFile2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=48)>  _
        Public Property ImageFile3() As String
            Get
                Return Me.imageFile3Field
            End Get
            Set
                Me.imageFile3Field = value
                Me.RaisePropertyChanged("ImageFile3")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=49)>  _
        Public Property Solution() As String
            Get
                Return Me.solutionField
            End Get
            Set
                Me.solutionField = value
                Me.RaisePropertyChanged("Solution")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=50)>  _
        Public Property PlanStartDate() As String
            Get
                Return Me.planStartDateField
            End Get
            Set
                Me.planStartDateField = value
                Me.RaisePropertyChanged("PlanStartDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=51)>  _
        Public Property PlanStartTime() As String
            Get
                Return Me.planStartTimeField
            End Get
            Set
                Me.planStartTimeField = value
                Me.RaisePropertyChanged("PlanStartTime")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=52)>  _
        Public Property PlanEndDate() As String
            Get
                Return Me.planEndDateField
            End Get
            Set
                Me.planEndDateField = value
                Me.RaisePropertyChanged("PlanEndDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=53)>  _
        Public Property PlanEndTime() As String
            Get
                Return Me.planEndTimeField
            End Get
            Set
                Me.planEndTimeField = value
                Me.RaisePropertyChanged("PlanEndTime")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=54)>  _
        Public Property InvoiceNo() As String
            Get
                ' InvoiceNo is a separate element, Order 54, from InvNo, Order 30, and the class
                ' treats them as unrelated values.
                Return Me.invoiceNoField
            End Get
            Set
                Me.invoiceNoField = value
                Me.RaisePropertyChanged("InvoiceNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=55)>  _
        Public Property InvoiceAmount() As Double
            Get
                ' The default of 0 is serialized like any other value, as with Amount.
                Return Me.invoiceAmountField
            End Get
            Set
                ' Storing a value here leaves amountField unchanged; the two Double properties are
                ' independent.
                Me.invoiceAmountField = value
                Me.RaisePropertyChanged("InvoiceAmount")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=56)>  _
        Public Property InvoiceGroupNo() As String
            Get
                Return Me.invoiceGroupNoField
            End Get
            Set
                Me.invoiceGroupNoField = value
                Me.RaisePropertyChanged("InvoiceGroupNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=57)>  _
        Public Property InvoiceDeptCd() As String
            Get
                Return Me.invoiceDeptCdField
            End Get
            Set
                Me.invoiceDeptCdField = value
                Me.RaisePropertyChanged("InvoiceDeptCd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=58)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=59)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=60)>  _
        Public Property AssetCd() As String
            Get
                Return Me.assetCdField
            End Get
            Set
                Me.assetCdField = value
                Me.RaisePropertyChanged("AssetCd")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=61)>  _
        Public Property AssetNm() As String
            Get
                Return Me.assetNmField
            End Get
            Set
                Me.assetNmField = value
                Me.RaisePropertyChanged("AssetNm")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=62)>  _
        Public Property Location() As String
            Get
                ' Location is plain text, with no connection to the property, building or floor
                ' identifiers in this class.
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
                Me.RaisePropertyChanged("Location")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=63)>  _
        Public Property ImgSol1() As String
            Get
                Return Me.imgSol1Field
            End Get
            Set
                Me.imgSol1Field = value
                Me.RaisePropertyChanged("ImgSol1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=64)>  _
        Public Property ImgSol2() As String
            Get
                Return Me.imgSol2Field
            End Get
            Set
                Me.imgSol2Field = value
                Me.RaisePropertyChanged("ImgSol2")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=65)>  _
        Public Property ImgSol3() As String
            Get
                ' ImgSol3 is the last element, Order 65. A property added later must take Order 66
                ' or above to be written after it.
                Return Me.imgSol3Field
            End Get
            Set
                ' Like every setter in this class, it has no guard or validation; the only side
                ' effect is the notification raised next.
                Me.imgSol3Field = value
                Me.RaisePropertyChanged("ImgSol3")
            End Set
        End Property
        
        ''' <summary>
        ''' This event is separate from the one in UnitDTO. Subscribing to one class's instances
        ''' never delivers changes from the other class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same helper as in UnitDTO, with its own copy per class. The classes share no base type
        ''' that could hold a single version.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run synchronously and in order of subscription, so a slow handler delays
            ' the setter that triggered it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
