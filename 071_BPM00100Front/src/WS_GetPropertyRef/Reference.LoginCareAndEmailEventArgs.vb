' Each class below carries the outcome of one asynchronous call to its completion handler. The
' constructor passes the error, the cancel flag and the caller's state token to
' AsyncCompletedEventArgs and keeps the raw object array. The typed Result property later unpacks
' element 0 of that array. Reading Result runs the base check first, so a handler must test Error
' and Cancelled before touching Result, or else catch what it throws. The classes share no state:
' each instance holds only the array it was given, and Option Strict On is why every unpack uses
' an explicit CType from Object.
Option Strict On
Option Explicit On

Namespace WS_GetPropertyRef
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_LoginUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values, held as given; only element 0 is ever read, by Result below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Any of results, exception or userState may be Nothing; nothing is checked here, so a bad
        ''' array only fails later, when Result is read.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores exception as Error, cancelled as Cancelled and userState as
            ' UserState, which the handler uses to match this completion to the call that began
            ' it.
            MyBase.New(exception, cancelled, userState)
            ' The array reference is kept, not copied, so later writes to the creator's array show
            ' through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MemberDTO()
            Get
                ' Throws a TargetInvocationException wrapping Error when one was set, otherwise an
                ' InvalidOperationException when Cancelled is True; only when neither is set does
                ' the cast below run.
                Me.RaiseExceptionIfNecessary
                ' A direct array cast: Nothing in element 0 yields Nothing, an element of another
                ' type throws InvalidCastException, and a Nothing or empty array fails on the
                ' index.
                Return CType(Me.results(0),MemberDTO())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_LoginUserPortalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values for this call; Result reads element 0 as a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing the three values up lets the standard Error, Cancelled and UserState
            ' properties answer without any code in this class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Must come before the cast: with exception set and results Nothing, this throws
                ' the wrapped exception instead of a NullReferenceException from the index.
                Me.RaiseExceptionIfNecessary
                ' CType to String goes through the Visual Basic runtime conversion, so a
                ' non-string element such as the Integer 5 comes back as "5" rather than throwing,
                ' and Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_ProfileUserHDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for this call; element 0 is expected to hold a MemberDTO array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same shape as every constructor in this namespace, so each class is built the same way
        ''' whatever its reply type.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MemberDTO()
            Get
                ' Example: exception Nothing and cancelled True makes this throw
                ' InvalidOperationException, so Result cannot be read after a cancel.
                Me.RaiseExceptionIfNecessary
                ' Returns the same array object that sits in element 0, so changes a handler makes
                ' to its items are seen by any other reader of these arguments.
                Return CType(Me.results(0),MemberDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_LoginUserHDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The only state this class adds to its base; nothing in this class assigns it after the
        ''' constructor.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' cancelled and exception are independent inputs; when both are set, Result reports the
        ''' exception, because the base check tests Error first.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LoginDTO()
            Get
                ' Guards the cast, so a failed call surfaces as its exception rather than as
                ' whatever element 0 holds.
                Me.RaiseExceptionIfNecessary
                ' Unlike the other login classes, element 0 is unpacked as a LoginDTO array; an
                ' element holding a MemberDTO array would throw InvalidCastException here.
                Return CType(Me.results(0),LoginDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_ChangePasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; the String in element 0 is the whole outcome exposed by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Result is ReadOnly, so handlers cannot replace the reply through it.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' With a cancel and no error, this raises InvalidOperationException before element
                ' 0 is looked at.
                Me.RaiseExceptionIfNecessary
                ' An element 0 of Nothing gives Nothing, so a handler comparing the result to text
                ' should allow for a missing reply.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_ChangePasswordHDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array for this call; it is read only through Result.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState is passed through untouched; the base returns it as UserState whether the
            ' call failed, was cancelled or succeeded.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: exception set to an error E gives a TargetInvocationException whose
                ' InnerException is E.
                Me.RaiseExceptionIfNecessary
                ' Same String unpacking as WS_ChangePasswordCompletedEventArgs, so handlers for
                ' the two calls can share their text handling.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetNewsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 is expected to be a NewsDTO array; any other elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The results array may have any length; only reading Result needs at least one element.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As NewsDTO()
            Get
                ' Reading Error or Cancelled does not throw, so handlers check them first and only
                ' then read this property.
                Me.RaiseExceptionIfNecessary
                ' An array with zero NewsDTO items is returned as is, so an empty list and a
                ' Nothing result are different cases for the handler.
                Return CType(Me.results(0),NewsDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetCustomerServiceHeaderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values whose element 0 should be a CSHeaderDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Visual Basic requires the base constructor call first; it fixes Error, Cancelled and
            ' UserState for this instance.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CSHeaderDTO()
            Get
                ' Each read of Result repeats this check, so reading it twice after a failure
                ' throws twice.
                Me.RaiseExceptionIfNecessary
                ' The cast does not copy; the CSHeaderDTO array returned is the one inside the
                ' results array.
                Return CType(Me.results(0),CSHeaderDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetUnitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept as a plain Object array so one constructor shape fits every reply type.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Example: results = {units} with exception Nothing and cancelled False leaves Result
            ' returning units unchanged.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UnitDTO()
            Get
                ' Stops the read when Error or Cancelled is set, so the cast below sees only
                ' completed, error-free replies.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must hold a UnitDTO array or Nothing; anything else throws
                ' InvalidCastException.
                Return CType(Me.results(0),UnitDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetMemberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 should carry a MemberDTO array, the same type that WS_LoginUser
        ''' and WS_ProfileUserHD return.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the results array first, followed by the three values in the same order as the
        ''' base constructor.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps only the reference, so this instance and its creator share the same array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MemberDTO()
            Get
                ' Error is tested before Cancelled, so a call that both failed and was cancelled
                ' reports the failure.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when element 0 is Nothing, which is a different case from an
                ' empty MemberDTO array.
                Return CType(Me.results(0),MemberDTO())
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetCareTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result unpacks element 0 as a CallerCategoryDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing cancelled here is what makes Result throw later when the operation was
            ' called off.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CallerCategoryDTO()
            Get
                ' The property getter is where failure is reported; the constructor accepts a
                ' failed outcome without complaint.
                Me.RaiseExceptionIfNecessary
                ' An element of any type other than a CallerCategoryDTO array or Nothing throws
                ' InvalidCastException from this cast.
                Return CType(Me.results(0),CallerCategoryDTO())
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetPriorityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for one call; there is no shared or Shared state between instances.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' All four arguments are stored; none is validated or defaulted.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PriorityDTO()
            Get
                ' Example: results = Nothing with exception set still throws the wrapped exception
                ' here and does not reach the index.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is returned as a PriorityDTO array without checking its length or
                ' contents.
                Return CType(Me.results(0),PriorityDTO())
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetCallTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array; Result treats element 0 as a CallTypeDTO array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is opaque here and may be any object or Nothing.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CallTypeDTO()
            Get
                ' Ensures that Result returns a value only for calls that ended without an error
                ' or a cancel.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {} with no error throws IndexOutOfRangeException, because
                ' there is no element 0.
                Return CType(Me.results(0),CallTypeDTO())
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_CreateCARECompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values; element 0 should be a StatusDTO array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor shape as every other class here; only the Result type differs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StatusDTO()
            Get
                ' Separates a call that failed, raised here as an exception, from a call that
                ' completed and returned StatusDTO values.
                Me.RaiseExceptionIfNecessary
                ' StatusDTO is also the reply type of WS_PaymentCompletedEventArgs, so the same
                ' code can read both after the cast.
                Return CType(Me.results(0),StatusDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_CreateUtilityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' If the creator changes the results array after this point, what Result returns
            ' changes too.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Keep this call first: moving the cast above it would hide an error behind an
                ' index or cast failure.
                Me.RaiseExceptionIfNecessary
                ' Uses the runtime conversion, so a Boolean True in element 0 becomes "True"
                ' instead of throwing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetUtilityCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 should be a UtilityCustDTO array.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Storing the array is the constructor's only job beyond the base call.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As UtilityCustDTO()
            Get
                ' Example: cancelled True with exception Nothing throws InvalidOperationException,
                ' so a handler should branch on e.Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Returns the UtilityCustDTO array as it sits in element 0, with no copy or
                ' filtering.
                Return CType(Me.results(0),UtilityCustDTO())
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_CloseGuestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; only element 0 matters, and it is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception is Nothing on success; any non-Nothing value makes every Result read throw.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The exception raised wraps the stored one, so handlers catching it should look
                ' at InnerException.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing if element 0 is Nothing, so callers must test for it before
                ' calling string methods.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetPaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 should be a PaymentDTO array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The usual completed-event shape: reply values, error, cancel flag and the caller's
        ''' token.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PaymentDTO()
            Get
                ' Blocks the cast when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' A zero-length PaymentDTO array comes back as is and is not turned into Nothing.
                Return CType(Me.results(0),PaymentDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_PaymentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 should be a StatusDTO array, not a PaymentDTO array as in
        ''' WS_GetPaymentCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState comes back unchanged through the base UserState property.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StatusDTO()
            Get
                ' Example: exception E and cancelled True together throw a
                ' TargetInvocationException around E, because Error is checked before Cancelled.
                Me.RaiseExceptionIfNecessary
                ' A direct cast to StatusDTO(); a PaymentDTO array in element 0 would throw
                ' InvalidCastException.
                Return CType(Me.results(0),StatusDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_PayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 should hold a PayDTO array, a different type from the reply types of both
        ''' payment classes above.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept as passed; Nothing is accepted and only fails when Result is
            ' read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PayDTO()
            Get
                ' Throws on an error or a cancel, before element 0 is touched.
                Me.RaiseExceptionIfNecessary
                ' Returns the PayDTO array in element 0, or Nothing.
                Return CType(Me.results(0),PayDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetMallCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; Result unpacks element 0 as a MallDTO array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Each instance holds only the array passed here, so two instances do not mix their
        ''' replies.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As MallDTO()
            Get
                ' A cancelled call throws InvalidOperationException here instead of returning
                ' element 0.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 returns Nothing; an element of the wrong type throws
                ' InvalidCastException.
                Return CType(Me.results(0),MallDTO())
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_GetChannelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 should be a ChannelDTO array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Takes the same four parameters, in the same order, as every constructor in this
        ''' namespace.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ChannelDTO()
            Get
                ' Example: exception Nothing, cancelled False and results = {channels} pass the
                ' check, and Result returns channels.
                Me.RaiseExceptionIfNecessary
                ' The cast keeps the identity of the array, so the handler receives the same
                ' ChannelDTO array object.
                Return CType(Me.results(0),ChannelDTO())
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_UserLevelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing here inspects the results; even a Nothing array is accepted.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result on a failed call throws, but a handler that needs only UserState
                ' can read it without running this check.
                Me.RaiseExceptionIfNecessary
                ' Example: element 0 holding the Integer 3 yields "3" through the Visual Basic
                ' conversion, not an exception.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class


    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_UpdateUploadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy is made, so reusing the array for another reply would change this instance's
            ' Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error is checked first, then Cancelled; only a clean completion reaches the
                ' cast.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 converted to String; Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendSingleMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The reply values come first, followed by the three values the base class stores.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The wrapped exception keeps the original as InnerException, so its type and
                ' message are preserved.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String; non-string scalar values are converted to text
                ' rather than rejected.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendMultipleMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same storage as the single-message class above; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The only field write in this class.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: cancelled True throws InvalidOperationException, so no String is
                ' returned for a cancelled send.
                Me.RaiseExceptionIfNecessary
                ' An element holding an object with no conversion to String throws
                ' InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String, as in each SendEmail class that follows.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Accepts any combination of outcome values; none is rejected at construction.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Keeps a failed send from being read as though its element 0 were a reply.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 yields Nothing; an empty results array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailEmployeeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for this send; element 0 is the String result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception and cancelled decide whether Result returns or throws; results matters only
        ''' when both are clear.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: exception E gives a TargetInvocationException with InnerException E,
                ' whatever results holds.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String through the Visual Basic runtime.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailKwitansiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is shared by reference with the creator of this instance.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The base check throws on an error or a cancel.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing or the String form of element 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailCBReceiptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; Result reads only element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState lets the handler tell this completion apart from other calls it started.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result inside a handler without checking Error first can throw out of
                ' the handler.
                Me.RaiseExceptionIfNecessary
                ' Same String unpacking as the other SendEmail classes.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailInviteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Not validated; a results array of length 0 is stored and fails only when Result is
            ' read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: results = {"x"} with cancelled True still throws, because the cancel
                ' check ignores results.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String once the check passes.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailInviteAssignmentEmployeeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor contract as the other classes: results first, then the base values.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The base class tests Error before Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {"ok"} with no error and no cancel returns "ok".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailAssignmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values for this send.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference; the array is not cloned.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Makes Result throw after a failure rather than return element 0.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String; a value of the wrong type that cannot be converted
                ' throws InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_ResetPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String, unlike the HD reset below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' None of the four values is altered here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: exception Nothing and cancelled False let the read continue to element
                ' 0.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String, or Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_ResetPasswordHDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 should hold a StatusHDDTO array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same shape as WS_ResetPasswordCompletedEventArgs; only the Result type differs.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As StatusHDDTO()
            Get
                ' The check runs on every read of Result, before the cast.
                Me.RaiseExceptionIfNecessary
                ' A String in element 0, the type the non-HD reset returns, would throw
                ' InvalidCastException under this array cast.
                Return CType(Me.results(0),StatusHDDTO())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailCareCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' With cancelled True, Result throws even if results holds data.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: when Error is set, this throws before element 0 is read.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailBillingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; only element 0 is used.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' Nothing stays Nothing; other values become text or throw InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailGenerateBillingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for this send; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base call comes first, as Visual Basic requires, and then the array is stored.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A handler that wants to show the error without throwing should read e.Error
                ' instead of Result.
                Me.RaiseExceptionIfNecessary
                ' Returns the String in element 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailBuktiPotongCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing here checks whether results is Nothing; after a clean completion, that surfaces
        ''' as a NullReferenceException when Result is read.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The base check runs before the cast.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailBuktiPotongSaktiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String, as in the class above.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept without copying.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: cancelled True throws InvalidOperationException; cancelled False with
                ' no error lets the read continue.
                Me.RaiseExceptionIfNecessary
                ' Returns the String form of element 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailSubmitBNICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; Result reads element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is handed back untouched through UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws the wrapped Error or, when there is none and Cancelled is True, a cancel
                ' exception.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String; Nothing gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailGenerateBillingARCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same contract as the other constructors here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards against reading the results of a failed call.
                Me.RaiseExceptionIfNecessary
                ' Example: element 0 holding a Double is converted to text by the runtime
                ' conversion rather than throwing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailCloseChargeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not copied, so it stays shared with the creator.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The base check comes first; the cast runs only after a clean completion.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailARBillingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No argument is validated here.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error is reported before Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String, or Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_SendEmailReminderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values; element 0 is read as a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-parameter constructor as every class in this namespace.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Example: exception E with results Nothing throws a TargetInvocationException
                ' wrapping E, not a NullReferenceException.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 converted to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
