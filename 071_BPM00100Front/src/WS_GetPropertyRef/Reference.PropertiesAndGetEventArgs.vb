' Defines three XML-serializable record classes for floors, buildings and properties, plus
' argument objects that carry the outcome of asynchronous service calls to their completion
' handlers. Each record class keeps its values in private fields, and each setter calls the
' class's own RaisePropertyChanged helper, so subscribers hear of every assignment, even one that
' repeats the current value. The XmlElement Order numbers fix the sequence in which XmlSerializer
' writes and expects elements. Each completion class stores the raw result array from the call.
' Its Result property returns the first item, cast to the expected type, only after the base class
' has rethrown any error or cancellation.
Option Strict On
Option Explicit On


Namespace WS_GetPropertyRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class FloorDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Company identifier text. It is Nothing until set or read from XML, and XmlSerializer
        ''' leaves out a Nothing string entirely when writing.
        ''' </summary>
        Private coIdField As String
        
        ''' <summary>
        ''' Property identifier for this floor. Nothing here checks it against an existing
        ''' PropertyDTO, so mismatched keys pass through unnoticed.
        ''' </summary>
        Private propertyIdField As String
        
        ''' <summary>
        ''' Building identifier. Combined with CoId and PropertyId it places the floor; no
        ''' combination is validated in this class.
        ''' </summary>
        Private buildingIdField As String
        
        ''' <summary>
        ''' Floor identifier kept as text, so values such as "01" and "1" stay distinct and are
        ''' compared as strings by any code that matches them.
        ''' </summary>
        Private floorIdField As String
        
        ''' <summary>
        ''' Display name of the floor, stored exactly as received with no trimming.
        ''' </summary>
        Private floorNameField As String
        
        ''' <summary>
        ''' Floor area as a Double. A missing element leaves it at 0.0, so a zero here cannot be
        ''' told apart from an absent value.
        ''' </summary>
        Private floorAreaField As Double
        
        ''' <summary>
        ''' Occupiable area, stored independently of FloorArea; no rule here keeps it at or below
        ''' the floor area.
        ''' </summary>
        Private occupiableAreaField As Double
        
        ''' <summary>
        ''' Common area, also independent. If occupiable 80 and common 30 are set on a floor of 100,
        ''' nothing flags that they add up to 110.
        ''' </summary>
        Private commonAreaField As Double
        
        ''' <summary>
        ''' Unit label text for the area values. Nothing here converts between units, so changing
        ''' this label does not rescale any stored area.
        ''' </summary>
        Private sQMUnitField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' Returns the field directly, with no default substituted when it is Nothing.
                Return Me.coIdField
            End Get
            Set
                ' The value is stored before notifying, so a handler that reads CoId inside
                ' PropertyChanged already sees the new value. Swapping these two lines would show
                ' handlers the old one.
                Me.coIdField = value
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PropertyId() As String
            Get
                ' Plain read of the backing field. Reads never raise PropertyChanged; only setters
                ' do.
                Return Me.propertyIdField
            End Get
            Set
                Me.propertyIdField = value
                ' The string must match the property name exactly, because binding clients compare
                ' it. A misspelling here would silently stop updates for PropertyId.
                Me.RaisePropertyChanged("PropertyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property BuildingId() As String
            Get
                ' Returns whatever was last assigned or deserialized, including Nothing.
                Return Me.buildingIdField
            End Get
            Set
                Me.buildingIdField = value
                ' XmlSerializer assigns through this setter while reading, so the event also fires
                ' during deserialization for any handler already attached.
                Me.RaisePropertyChanged("BuildingId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property FloorId() As String
            Get
                ' Direct field read with no lookup or formatting.
                Return Me.floorIdField
            End Get
            Set
                Me.floorIdField = value
                ' No equality check comes before the notification, so setting FloorId to its
                ' current value still raises the event.
                Me.RaisePropertyChanged("FloorId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property FloorName() As String
            Get
                ' Returns the stored name unchanged.
                Return Me.floorNameField
            End Get
            Set
                Me.floorNameField = value
                ' Each call builds a new PropertyChangedEventArgs inside the helper, so frequent
                ' assignments allocate one object per set once handlers are attached.
                Me.RaisePropertyChanged("FloorName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property FloorArea() As Double
            Get
                ' Returns the raw Double. A value that was never set reads as 0.0.
                Return Me.floorAreaField
            End Get
            Set
                Me.floorAreaField = value
                ' Assignment has no range check, so negative, NaN or infinite areas are stored and
                ' announced as given.
                Me.RaisePropertyChanged("FloorArea")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property OccupiableArea() As Double
            Get
                ' Plain read of the occupiable area field.
                Return Me.occupiableAreaField
            End Get
            Set
                Me.occupiableAreaField = value
                ' Notifies under the name "OccupiableArea" only. Nothing derived from this value
                ' is announced alongside it.
                Me.RaisePropertyChanged("OccupiableArea")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property CommonArea() As Double
            Get
                ' Plain read of the common area field.
                Return Me.commonAreaField
            End Get
            Set
                Me.commonAreaField = value
                ' As with the other area setters, any Double is accepted and announced.
                Me.RaisePropertyChanged("CommonArea")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property SQMUnit() As String
            Get
                ' Returns the unit label as stored.
                Return Me.sQMUnitField
            End Get
            Set
                Me.sQMUnitField = value
                ' Changing the unit raises a notification for SQMUnit only, not for the three area
                ' properties whose meaning it labels.
                Me.RaisePropertyChanged("SQMUnit")
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly instead of using RaiseEvent.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Used by every setter of this class. It is Protected so a derived class can also signal
        ''' changes, for example for values it computes from these fields.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local before the test, so a handler removed on another
            ' thread between the test and the call cannot turn the call into a null-reference
            ' failure.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing, and the method returns without creating
            ' any event arguments.
            If (Not (propertyChanged) Is Nothing) Then
                ' Passes Me as sender. Attached handlers run synchronously on the setter's thread
                ' in subscription order, and an exception from one skips the rest and propagates
                ' out of the setter.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BuildingDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Company identifier for the building, with the same text rules as in FloorDTO. Nothing
        ''' links the two classes' values.
        ''' </summary>
        Private coIdField As String
        
        ''' <summary>
        ''' Identifier of the owning property, stored as text.
        ''' </summary>
        Private propertyIdField As String
        
        ''' <summary>
        ''' Building identifier. A FloorDTO refers to a building through its own BuildingId, so
        ''' matching is left to callers.
        ''' </summary>
        Private buildingIdField As String
        
        ''' <summary>
        ''' Display name of the building.
        ''' </summary>
        Private buildingNameField As String
        
        ''' <summary>
        ''' First phone number as free text. No format is enforced.
        ''' </summary>
        Private phone1Field As String
        
        ''' <summary>
        ''' Second phone number, held separately. No rule requires Phone1 to be filled before
        ''' Phone2.
        ''' </summary>
        Private phone2Field As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' Returns the company identifier as stored.
                Return Me.coIdField
            End Get
            Set
                ' The field is written first, then the notification below announces it, so
                ' handlers observe the updated value.
                Me.coIdField = value
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PropertyId() As String
            Get
                ' Plain read of the property identifier.
                Return Me.propertyIdField
            End Get
            Set
                Me.propertyIdField = value
                ' Setters of this class notify individually, so setting all six properties raises
                ' six separate events.
                Me.RaisePropertyChanged("PropertyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property BuildingId() As String
            Get
                ' Plain read of the building identifier.
                Return Me.buildingIdField
            End Get
            Set
                Me.buildingIdField = value
                ' The name passed must equal the property name for binding to pick it up.
                Me.RaisePropertyChanged("BuildingId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property BuildingName() As String
            Get
                ' Returns the building name, which is Nothing when the element was absent.
                Return Me.buildingNameField
            End Get
            Set
                Me.buildingNameField = value
                ' Raised even when the name is unchanged, because no comparison is made first.
                Me.RaisePropertyChanged("BuildingName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Phone1() As String
            Get
                ' Returns the first phone field unchanged.
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
                ' Notifies for Phone1 alone. Phone2 is unaffected.
                Me.RaisePropertyChanged("Phone1")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Phone2() As String
            Get
                ' Returns the second phone field unchanged.
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
                ' Last setter in element order 5. XmlSerializer writes Phone2 after Phone1 because
                ' of the Order values.
                Me.RaisePropertyChanged("Phone2")
            End Set
        End Property
        
        ''' <summary>
        ''' The hidden backing field PropertyChangedEvent holds the combined handler list for this
        ''' instance.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as in FloorDTO: a local copy, a Nothing test, then the invoke.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reading the event field into a local captures the handler list at this instant.
            ' Handlers added afterwards miss this notification.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Returns quietly when nobody has subscribed.
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is this BuildingDTO, so one handler shared by many instances can tell
                ' them apart.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class PropertyDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Company identifier of the property record.
        ''' </summary>
        Private coIdField As String
        
        ''' <summary>
        ''' Property identifier. BuildingDTO and FloorDTO carry the same field name, which callers
        ''' can use to group them.
        ''' </summary>
        Private propertyIdField As String
        
        ''' <summary>
        ''' Display name of the property.
        ''' </summary>
        Private propertyNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CoId() As String
            Get
                ' Returns the stored company identifier.
                Return Me.coIdField
            End Get
            Set
                Me.coIdField = value
                ' The store happens before the notification, which matters for handlers that read
                ' the property back.
                Me.RaisePropertyChanged("CoId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property PropertyId() As String
            Get
                ' Plain read of the property identifier.
                Return Me.propertyIdField
            End Get
            Set
                Me.propertyIdField = value
                ' Element order 1 places PropertyId after CoId in the written XML.
                Me.RaisePropertyChanged("PropertyId")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property PropertyName() As String
            Get
                ' Returns the property name as stored.
                Return Me.propertyNameField
            End Get
            Set
                Me.propertyNameField = value
                ' Notification name matches the property name exactly.
                Me.RaisePropertyChanged("PropertyName")
            End Set
        End Property
        
        ''' <summary>
        ''' One event per instance. Handlers attached to one PropertyDTO do not hear changes on
        ''' another.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Invoked by all three setters of this class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The local copy guards against the handler list being cleared between the test and
            ' the call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no handlers attached, the setter finishes without any further work.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers receive the property name only, not the old or new value, so they must
                ' read the property again to learn the value.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw output array of the completed call, kept by reference without copying. Only element
        ''' 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The error, cancellation flag and caller state go to AsyncCompletedEventArgs, which
        ''' exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the result is touched: a TargetInvocationException wrapping Error
                ' if the call failed, or InvalidOperationException if it was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On demands the explicit CType. A Nothing element yields Nothing, a
                ' non-String one throws InvalidCastException, and an empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetCompanyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's outputs. Element 0 is expected to be a CompanyDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Base construction stores the outcome flags, and the line below keeps the result
            ' array for later reads.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CompanyDTO()
            Get
                ' The check runs on every read, so reading Result twice after a failure throws
                ' twice.
                Me.RaiseExceptionIfNecessary
                ' Result returns the very array held in results(0). Given results = {arr} with two
                ' records, every handler gets arr itself, and edits made by one handler are
                ' visible to the next.
                Return CType(Me.results(0),CompanyDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetPropertyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the property lookup. Element 0 should hold PropertyDTO records.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array reference is stored as given, so a caller that changes it afterwards
            ' changes what Result returns.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PropertyDTO()
            Get
                ' Checking Error and Cancelled before casting stops a failed call from being read
                ' as an empty or Nothing result.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element comes back as Nothing rather than an empty array, so handlers
                ' should test for Nothing before looping over PropertyDTO items.
                Return CType(Me.results(0),PropertyDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetBuildingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the building lookup.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the reference is kept. No length check happens here, so a short array fails
            ' later, when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As BuildingDTO()
            Get
                ' When Cancelled is True this throws even if results holds data.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to a BuildingDTO array, whose items raise PropertyChanged when a
                ' handler edits them.
                Return CType(Me.results(0),BuildingDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetFloorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the floor lookup.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored for the Result property, which is the only reader.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FloorDTO()
            Get
                ' The error check comes first, so Result cannot return a partial floor list from a
                ' failed call.
                Me.RaiseExceptionIfNecessary
                ' Each returned FloorDTO carries Double areas that read 0.0 when the service left
                ' them out.
                Return CType(Me.results(0),FloorDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetCurrencyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose first element should be a CurrencyDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array for deferred unwrapping in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CurrencyDTO()
            Get
                ' Throws TargetInvocationException when Error is set. The original exception is
                ' its InnerException.
                Me.RaiseExceptionIfNecessary
                ' An element of any type other than a CurrencyDTO array, or a compatible array,
                ' raises InvalidCastException here.
                Return CType(Me.results(0),CurrencyDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetTaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose first element should be a TaxDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference without inspecting it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TaxDTO()
            Get
                ' Guards against reading data from a cancelled or failed call.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a TaxDTO array; other elements of results are ignored.
                Return CType(Me.results(0),TaxDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the customer lookup.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference kept as passed in.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CustomerDTO()
            Get
                ' Rethrows a stored error before the cast is attempted.
                Me.RaiseExceptionIfNecessary
                ' Cast to a CustomerDTO array. Nothing passes through as Nothing.
                Return CType(Me.results(0),CustomerDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetMenuAppCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose element 0 should be a MenuAppDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Saved for Result. Construction itself cannot fail on a bad array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MenuAppDTO()
            Get
                ' Same gate as the other Result properties: error first, then cancellation.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 typed as MenuAppDTO records.
                Return CType(Me.results(0),MenuAppDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetPeriodCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose element 0 should be a PeriodDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference for later unwrapping.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PeriodDTO()
            Get
                ' Throws InvalidOperationException when the call was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Narrowing cast from Object to a PeriodDTO array, required under Option Strict
                ' On.
                Return CType(Me.results(0),PeriodDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetCountryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the country lookup.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored unchanged.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CountryDTO()
            Get
                ' Error and cancellation checks run before indexing results.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a CountryDTO array. An empty results array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),CountryDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetStateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the state lookup.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference assignment only; no copy is made.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StateDTO()
            Get
                ' Rethrows the stored failure, if any.
                Me.RaiseExceptionIfNecessary
                ' Cast to a StateDTO array. A mismatched element throws InvalidCastException.
                Return CType(Me.results(0),StateDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetCustomerMappingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose element 0 should be a CustomerMappingDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CustomerMappingDTO()
            Get
                ' Stops handlers from reading mappings from a failed call.
                Me.RaiseExceptionIfNecessary
                ' Returns the CustomerMappingDTO array itself, shared by all handlers of the
                ' event.
                Return CType(Me.results(0),CustomerMappingDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetGuestMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the guest message call. Its element 0 should be a GuestDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without validation.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As GuestDTO()
            Get
                ' Error and cancellation gate, as in the other classes.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is typed as GuestDTO records, although the call is named for messages.
                Return CType(Me.results(0),GuestDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetPreventiveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose element 0 should be a PreventiveMaintenanceDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference kept for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PreventiveMaintenanceDTO()
            Get
                ' Throws before the cast when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a PreventiveMaintenanceDTO array.
                Return CType(Me.results(0),PreventiveMaintenanceDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetPreventiveDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the preventive detail call.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as passed.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PreventiveDetailDTO()
            Get
                ' Error and cancellation are checked on each read.
                Me.RaiseExceptionIfNecessary
                ' Cast to a PreventiveDetailDTO array. Nothing passes through as Nothing.
                Return CType(Me.results(0),PreventiveDetailDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetFeeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose element 0 should be a FeeDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FeeDTO()
            Get
                ' Rethrows a stored error wrapped in TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 typed as FeeDTO records.
                Return CType(Me.results(0),FeeDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetInvoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the invoice call.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored for deferred reading.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As InvoiceDTO()
            Get
                ' Prevents use of invoice data from a cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Cast to an InvoiceDTO array. Other types throw InvalidCastException.
                Return CType(Me.results(0),InvoiceDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetPaymentGatewayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose element 0 should be a PaymentGatewayDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference kept unchanged.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PaymentGatewayDTO()
            Get
                ' The same gate as the other classes applies before unwrapping.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a PaymentGatewayDTO array.
                Return CType(Me.results(0),PaymentGatewayDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetInvoiceDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the invoice detail call.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As InvoiceDetailDTO()
            Get
                ' Throws if the call errored or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Cast to an InvoiceDetailDTO array.
                Return CType(Me.results(0),InvoiceDetailDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetAllocationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose element 0 should be an AllocDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AllocDTO()
            Get
                ' Error and cancellation checks come first.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 typed as AllocDTO records.
                Return CType(Me.results(0),AllocDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetAdditionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for the addition call.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AdditionDTO()
            Get
                ' Rethrows any stored failure before indexing.
                Me.RaiseExceptionIfNecessary
                ' Cast to an AdditionDTO array.
                Return CType(Me.results(0),AdditionDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_GetAddDedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array whose element 0 should be an AddDedDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept unchanged for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As AddDedDTO()
            Get
                ' Guards the cast against failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as an AddDedDTO array.
                Return CType(Me.results(0),AddDedDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_RegisterUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for user registration. Element 0 should be a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored for Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed registration surfaces here as TargetInvocationException instead of as a
                ' returned string.
                Me.RaiseExceptionIfNecessary
                ' Returns the String in element 0. Nothing is returned as Nothing, and any other
                ' type throws InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_RegisterUserHDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for RegisterUserHD. Element 0 should be a StatusDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StatusDTO()
            Get
                ' Error and cancellation checks run before the cast.
                Me.RaiseExceptionIfNecessary
                ' Unlike RegisterUser, this returns a StatusDTO array rather than a single String.
                Return CType(Me.results(0),StatusDTO())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class WS_UnRegisterUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result array for unregistering a user. Element 0 should be a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without inspection.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before the String is read.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String. An empty results array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
