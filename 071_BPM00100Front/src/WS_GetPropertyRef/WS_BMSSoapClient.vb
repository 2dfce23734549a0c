' Declares the state behind asynchronous calls of a WCF client for the WS_BMSSoap SOAP contract.
' For each operation, from HelloWorld through WS_SendEmailEBilling, the class holds one
' BeginOperationDelegate, one EndOperationDelegate and one SendOrPostCallback, and exposes one
' public Completed event with its own event-args class. These are the three delegate types that
' ClientBase.InvokeAsync takes, so a call moves from the begin delegate to the end delegate and
' then to the completion callback. The class derives from ClientBase(Of WS_BMSSoap), which owns
' the channel and endpoint, and it also implements WS_BMSSoap, so an instance can stand wherever
' the contract interface is expected. Every field and event is an instance member, so two client
' objects never share them, and DebuggerStepThrough makes the debugger step over this class's
' code.
Namespace WS_GetPropertyRef
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class WS_BMSSoapClient
        Inherits System.ServiceModel.ClientBase(Of BPM00100Front.WS_GetPropertyRef.WS_BMSSoap)
        Implements BPM00100Front.WS_GetPropertyRef.WS_BMSSoap
        
        ''' <summary>
        ''' Begin step for HelloWorld. A BeginOperationDelegate receives the call's inputs packed
        ''' into an Object array, plus an AsyncCallback and a state object, and returns the
        ''' IAsyncResult that tracks the pending request. The field has no initializer, so it holds
        ''' Nothing until something assigns it.
        ''' </summary>
        Private onBeginHelloWorldDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End step for HelloWorld. An EndOperationDelegate takes the IAsyncResult produced by the
        ''' begin step and returns the outputs as an Object array, so the begin and end delegates of
        ''' one operation must refer to the same request.
        ''' </summary>
        Private onEndHelloWorldDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Completion step for HelloWorld. A SendOrPostCallback gets a single Object state. Used
        ''' with InvokeAsync, it runs through the SynchronizationContext captured when the call
        ''' started, so a call begun on a UI thread completes on that thread and may update controls
        ''' there.
        ''' </summary>
        Private onHelloWorldCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_GetCompany repeats the begin, end and completion pattern. Each triple is bound to one
        ''' operation name, so an operation added to the contract needs its own three fields and its
        ''' own Completed event rather than borrowing another operation's.
        ''' </summary>
        Private onBeginWS_GetCompanyDelegate As BeginOperationDelegate
        
        Private onEndWS_GetCompanyDelegate As EndOperationDelegate
        
        Private onWS_GetCompanyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Begin delegate for WS_GetProperty, the operation whose name the enclosing namespace
        ''' WS_GetPropertyRef also carries. It takes inputs in the same Object-array shape as every
        ''' other begin delegate here.
        ''' </summary>
        Private onBeginWS_GetPropertyDelegate As BeginOperationDelegate
        
        Private onEndWS_GetPropertyDelegate As EndOperationDelegate
        
        Private onWS_GetPropertyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Every call started through any triple runs over the channel that ClientBase owns. Once
        ''' that channel faults, for example after a transport error, ClientBase reports the Faulted
        ''' state and further calls fail. The client then has to be aborted and a new instance
        ''' created, and that new instance starts with all of these fields set to Nothing again.
        ''' </summary>
        Private onBeginWS_GetBuildingDelegate As BeginOperationDelegate
        
        Private onEndWS_GetBuildingDelegate As EndOperationDelegate
        
        Private onWS_GetBuildingCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' For WS_GetFloor, as for every begin delegate, the returned IAsyncResult may report
        ''' CompletedSynchronously as True when the request finished inside the begin call. In that
        ''' case the AsyncCallback may already have run on the calling thread before the begin
        ''' delegate returns.
        ''' </summary>
        Private onBeginWS_GetFloorDelegate As BeginOperationDelegate
        
        Private onEndWS_GetFloorDelegate As EndOperationDelegate
        
        Private onWS_GetFloorCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetCurrency. The state object handed to the begin delegate comes back as
        ''' AsyncState on the IAsyncResult, which carries it through to the end and completion
        ''' steps.
        ''' </summary>
        Private onBeginWS_GetCurrencyDelegate As BeginOperationDelegate
        
        Private onEndWS_GetCurrencyDelegate As EndOperationDelegate
        
        Private onWS_GetCurrencyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetTax. An exception from the remote call surfaces when the end step
        ''' completes the IAsyncResult, not when the begin step starts it. Errors therefore reach
        ''' the completion side, not the code that started the call.
        ''' </summary>
        Private onBeginWS_GetTaxDelegate As BeginOperationDelegate
        
        Private onEndWS_GetTaxDelegate As EndOperationDelegate
        
        Private onWS_GetTaxCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetCustomer. The related WS_GetCustomerMapping,
        ''' WS_GetCustomerServiceHeader and WS_GetUtilityCustomer operations further down have
        ''' separate triples, so their completions never share a callback with this one.
        ''' </summary>
        Private onBeginWS_GetCustomerDelegate As BeginOperationDelegate
        
        Private onEndWS_GetCustomerDelegate As EndOperationDelegate
        
        Private onWS_GetCustomerCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetMenuApp. In Visual Basic, invoking a delegate variable that is still
        ''' Nothing throws NullReferenceException, so this field, like every other here, must be
        ''' assigned before it is invoked.
        ''' </summary>
        Private onBeginWS_GetMenuAppDelegate As BeginOperationDelegate
        
        Private onEndWS_GetMenuAppDelegate As EndOperationDelegate
        
        Private onWS_GetMenuAppCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The WS_GetPeriod, WS_GetCountry and WS_GetState triples continue the run of lookup-style
        ''' operations. Each keeps the same order of begin, end and completion fields.
        ''' </summary>
        Private onBeginWS_GetPeriodDelegate As BeginOperationDelegate
        
        Private onEndWS_GetPeriodDelegate As EndOperationDelegate
        
        Private onWS_GetPeriodCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetCountryDelegate As BeginOperationDelegate
        
        Private onEndWS_GetCountryDelegate As EndOperationDelegate
        
        Private onWS_GetCountryCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Under the asynchronous programming model, each IAsyncResult returned by a begin delegate
        ''' is passed once to the matching end delegate. For WS_GetState, the result from this begin
        ''' field belongs to the end field two lines below and to no other operation's.
        ''' </summary>
        Private onBeginWS_GetStateDelegate As BeginOperationDelegate
        
        Private onEndWS_GetStateDelegate As EndOperationDelegate
        
        Private onWS_GetStateCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetCustomerMappingDelegate As BeginOperationDelegate
        
        Private onEndWS_GetCustomerMappingDelegate As EndOperationDelegate
        
        Private onWS_GetCustomerMappingCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetGuestMessage. The three fields hold no per-call data; anything specific
        ''' to a call travels in the input array, the IAsyncResult and the state object.
        ''' </summary>
        Private onBeginWS_GetGuestMessageDelegate As BeginOperationDelegate
        
        Private onEndWS_GetGuestMessageDelegate As EndOperationDelegate
        
        Private onWS_GetGuestMessageCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_GetPreventive and WS_GetPreventiveDetail have independent triples, so starting one
        ''' never waits for the other. Any order between their calls is up to the code that starts
        ''' them.
        ''' </summary>
        Private onBeginWS_GetPreventiveDelegate As BeginOperationDelegate
        
        Private onEndWS_GetPreventiveDelegate As EndOperationDelegate
        
        Private onWS_GetPreventiveCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetPreventiveDetailDelegate As BeginOperationDelegate
        
        Private onEndWS_GetPreventiveDetailDelegate As EndOperationDelegate
        
        Private onWS_GetPreventiveDetailCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetFee. It is declared like its neighbours, and nothing in the
        ''' declarations ties its completion to the invoice operations that follow.
        ''' </summary>
        Private onBeginWS_GetFeeDelegate As BeginOperationDelegate
        
        Private onEndWS_GetFeeDelegate As EndOperationDelegate
        
        Private onWS_GetFeeCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The AsyncCallback passed into a begin delegate, such as the one for WS_GetInvoice, runs
        ''' on whatever thread finishes the I/O, usually a pool thread. The separate completion
        ''' callback exists so that results can be moved back onto the caller's context.
        ''' </summary>
        Private onBeginWS_GetInvoiceDelegate As BeginOperationDelegate
        
        Private onEndWS_GetInvoiceDelegate As EndOperationDelegate
        
        Private onWS_GetInvoiceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Failures of the WCF channel come out of the end step for WS_GetPaymentGateway as they do
        ''' for every operation here. Examples are TimeoutException when the binding's timeout
        ''' elapses, CommunicationException on transport errors and FaultException for SOAP faults.
        ''' </summary>
        Private onBeginWS_GetPaymentGatewayDelegate As BeginOperationDelegate
        
        Private onEndWS_GetPaymentGatewayDelegate As EndOperationDelegate
        
        Private onWS_GetPaymentGatewayCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetInvoiceDetail, separate from the one for WS_GetInvoice, so a header
        ''' call and a detail call can be in flight at once on the same client.
        ''' </summary>
        Private onBeginWS_GetInvoiceDetailDelegate As BeginOperationDelegate
        
        Private onEndWS_GetInvoiceDetailDelegate As EndOperationDelegate
        
        Private onWS_GetInvoiceDetailCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Outputs from the WS_GetAllocation end delegate arrive as an untyped Object array. The
        ''' number of elements and the casts made when reading them must match the contract's
        ''' signature, or reading them fails at run time with an index or cast error.
        ''' </summary>
        Private onBeginWS_GetAllocationDelegate As BeginOperationDelegate
        
        Private onEndWS_GetAllocationDelegate As EndOperationDelegate
        
        Private onWS_GetAllocationCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The WS_GetAddition and WS_GetAddDed triples follow the same pattern; their names differ,
        ''' and so do their fields.
        ''' </summary>
        Private onBeginWS_GetAdditionDelegate As BeginOperationDelegate
        
        Private onEndWS_GetAdditionDelegate As EndOperationDelegate
        
        Private onWS_GetAdditionCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetAddDedDelegate As BeginOperationDelegate
        
        Private onEndWS_GetAddDedDelegate As EndOperationDelegate
        
        Private onWS_GetAddDedCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_RegisterUser, WS_RegisterUserHD and WS_UnRegisterUser each get their own triple. The
        ''' fields are per operation and not per call, so several overlapping calls of one operation
        ''' share the same three delegates and are told apart only by the state object each call
        ''' carries.
        ''' </summary>
        Private onBeginWS_RegisterUserDelegate As BeginOperationDelegate
        
        Private onEndWS_RegisterUserDelegate As EndOperationDelegate
        
        Private onWS_RegisterUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_RegisterUserHDDelegate As BeginOperationDelegate
        
        Private onEndWS_RegisterUserHDDelegate As EndOperationDelegate
        
        Private onWS_RegisterUserHDCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_UnRegisterUserDelegate As BeginOperationDelegate
        
        Private onEndWS_UnRegisterUserDelegate As EndOperationDelegate
        
        Private onWS_UnRegisterUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_LoginUser, WS_LoginUserPortal and WS_LoginUserHD are separate contract operations
        ''' with separate triples. Nothing in these declarations relates one to another, so each
        ''' variant is started and completed on its own.
        ''' </summary>
        Private onBeginWS_LoginUserDelegate As BeginOperationDelegate
        
        Private onEndWS_LoginUserDelegate As EndOperationDelegate
        
        Private onWS_LoginUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_LoginUserPortalDelegate As BeginOperationDelegate
        
        Private onEndWS_LoginUserPortalDelegate As EndOperationDelegate
        
        Private onWS_LoginUserPortalCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_ProfileUserHD, declared between two login variants; its position in the
        ''' list has no effect on how it runs.
        ''' </summary>
        Private onBeginWS_ProfileUserHDDelegate As BeginOperationDelegate
        
        Private onEndWS_ProfileUserHDDelegate As EndOperationDelegate
        
        Private onWS_ProfileUserHDCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_LoginUserHDDelegate As BeginOperationDelegate
        
        Private onEndWS_LoginUserHDDelegate As EndOperationDelegate
        
        Private onWS_LoginUserHDCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Without a SynchronizationContext, as in a console host or a Windows service, the
        ''' completion callback for WS_ChangePassword and for every other operation is posted to the
        ''' thread pool instead of to a UI thread.
        ''' </summary>
        Private onBeginWS_ChangePasswordDelegate As BeginOperationDelegate
        
        Private onEndWS_ChangePasswordDelegate As EndOperationDelegate
        
        Private onWS_ChangePasswordCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_ChangePasswordHD, kept apart from WS_ChangePassword so that the two
        ''' operations complete through different callbacks.
        ''' </summary>
        Private onBeginWS_ChangePasswordHDDelegate As BeginOperationDelegate
        
        Private onEndWS_ChangePasswordHDDelegate As EndOperationDelegate
        
        Private onWS_ChangePasswordHDCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetNews. Like every completion callback here, its SendOrPostCallback
        ''' receives its data only through the single Object it is given.
        ''' </summary>
        Private onBeginWS_GetNewsDelegate As BeginOperationDelegate
        
        Private onEndWS_GetNewsDelegate As EndOperationDelegate
        
        Private onWS_GetNewsCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetCustomerServiceHeaderDelegate As BeginOperationDelegate
        
        Private onEndWS_GetCustomerServiceHeaderDelegate As EndOperationDelegate
        
        Private onWS_GetCustomerServiceHeaderCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The WS_GetUnit and WS_GetMember triples are independent of the customer lookups above.
        ''' Overlapping calls across operations complete in whatever order the service answers.
        ''' </summary>
        Private onBeginWS_GetUnitDelegate As BeginOperationDelegate
        
        Private onEndWS_GetUnitDelegate As EndOperationDelegate
        
        Private onWS_GetUnitCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetMemberDelegate As BeginOperationDelegate
        
        Private onEndWS_GetMemberDelegate As EndOperationDelegate
        
        Private onWS_GetMemberCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_GetCareType, WS_GetPriority and WS_GetCallType follow one another with identical
        ''' field shapes. Copying one triple to add an operation means renaming all three fields
        ''' consistently.
        ''' </summary>
        Private onBeginWS_GetCareTypeDelegate As BeginOperationDelegate
        
        Private onEndWS_GetCareTypeDelegate As EndOperationDelegate
        
        Private onWS_GetCareTypeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetPriorityDelegate As BeginOperationDelegate
        
        Private onEndWS_GetPriorityDelegate As EndOperationDelegate
        
        Private onWS_GetPriorityCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetCallTypeDelegate As BeginOperationDelegate
        
        Private onEndWS_GetCallTypeDelegate As EndOperationDelegate
        
        Private onWS_GetCallTypeCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_CreateCARE keeps the operation name exactly as written, with CARE in capitals. The
        ''' fields, the event and the event-args type all embed it that way, so searches for this
        ''' operation need that exact spelling.
        ''' </summary>
        Private onBeginWS_CreateCAREDelegate As BeginOperationDelegate
        
        Private onEndWS_CreateCAREDelegate As EndOperationDelegate
        
        Private onWS_CreateCARECompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_CreateUtility. The related WS_GetUtilityCustomer triple that follows is
        ''' separate from it.
        ''' </summary>
        Private onBeginWS_CreateUtilityDelegate As BeginOperationDelegate
        
        Private onEndWS_CreateUtilityDelegate As EndOperationDelegate
        
        Private onWS_CreateUtilityCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetUtilityCustomerDelegate As BeginOperationDelegate
        
        Private onEndWS_GetUtilityCustomerDelegate As EndOperationDelegate
        
        Private onWS_GetUtilityCustomerCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_CloseGuest. Like the others, it holds no per-call state of its own.
        ''' </summary>
        Private onBeginWS_CloseGuestDelegate As BeginOperationDelegate
        
        Private onEndWS_CloseGuestDelegate As EndOperationDelegate
        
        Private onWS_CloseGuestCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_GetPayment, WS_Payment and WS_Pay are three distinct operations with three distinct
        ''' triples, although their names differ only slightly. A change aimed at one of them must
        ''' use the fields whose names match it exactly.
        ''' </summary>
        Private onBeginWS_GetPaymentDelegate As BeginOperationDelegate
        
        Private onEndWS_GetPaymentDelegate As EndOperationDelegate
        
        Private onWS_GetPaymentCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_PaymentDelegate As BeginOperationDelegate
        
        Private onEndWS_PaymentDelegate As EndOperationDelegate
        
        Private onWS_PaymentCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_PayDelegate As BeginOperationDelegate
        
        Private onEndWS_PayDelegate As EndOperationDelegate
        
        Private onWS_PayCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The WS_GetMall and WS_GetChannel triples keep the same begin, end and completion layout
        ''' as the rest.
        ''' </summary>
        Private onBeginWS_GetMallDelegate As BeginOperationDelegate
        
        Private onEndWS_GetMallDelegate As EndOperationDelegate
        
        Private onWS_GetMallCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetChannelDelegate As BeginOperationDelegate
        
        Private onEndWS_GetChannelDelegate As EndOperationDelegate
        
        Private onWS_GetChannelCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_UserLevel, whose name has no Get prefix; its event below is accordingly
        ''' WS_UserLevelCompleted.
        ''' </summary>
        Private onBeginWS_UserLevelDelegate As BeginOperationDelegate
        
        Private onEndWS_UserLevelDelegate As EndOperationDelegate
        
        Private onWS_UserLevelCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_UpdateUpload. Its begin delegate takes whatever inputs the contract
        ''' defines, in the same Object-array form as the others.
        ''' </summary>
        Private onBeginWS_UpdateUploadDelegate As BeginOperationDelegate
        
        Private onEndWS_UpdateUploadDelegate As EndOperationDelegate
        
        Private onWS_UpdateUploadCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_SendSingleMessage and WS_SendMultipleMessage have separate triples, and
        ''' WS_SendMultipleNotification and WS_SendSMS further down have triples of their own.
        ''' </summary>
        Private onBeginWS_SendSingleMessageDelegate As BeginOperationDelegate
        
        Private onEndWS_SendSingleMessageDelegate As EndOperationDelegate
        
        Private onWS_SendSingleMessageCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendMultipleMessageDelegate As BeginOperationDelegate
        
        Private onEndWS_SendMultipleMessageDelegate As EndOperationDelegate
        
        Private onWS_SendMultipleMessageCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' From WS_SendEmail onward, a long run of email-sending operations each gets its own
        ''' triple. They share no fields, so a completion for one variant never runs another
        ''' variant's callback.
        ''' </summary>
        Private onBeginWS_SendEmailDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailDelegate As EndOperationDelegate
        
        Private onWS_SendEmailCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailEmployeeDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailEmployeeDelegate As EndOperationDelegate
        
        Private onWS_SendEmailEmployeeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailKwitansiDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailKwitansiDelegate As EndOperationDelegate
        
        Private onWS_SendEmailKwitansiCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailCBReceiptDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailCBReceiptDelegate As EndOperationDelegate
        
        Private onWS_SendEmailCBReceiptCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailInviteDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailInviteDelegate As EndOperationDelegate
        
        Private onWS_SendEmailInviteCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailInviteAssignmentEmployeeDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailInviteAssignmentEmployeeDelegate As EndOperationDelegate
        
        Private onWS_SendEmailInviteAssignmentEmployeeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailAssignmentDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailAssignmentDelegate As EndOperationDelegate
        
        Private onWS_SendEmailAssignmentCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_ResetPassword and WS_ResetPasswordHD are separate triples, matching the split already
        ''' used for the change-password and login operations.
        ''' </summary>
        Private onBeginWS_ResetPasswordDelegate As BeginOperationDelegate
        
        Private onEndWS_ResetPasswordDelegate As EndOperationDelegate
        
        Private onWS_ResetPasswordCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_ResetPasswordHDDelegate As BeginOperationDelegate
        
        Private onEndWS_ResetPasswordHDDelegate As EndOperationDelegate
        
        Private onWS_ResetPasswordHDCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailCareDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailCareDelegate As EndOperationDelegate
        
        Private onWS_SendEmailCareCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailBillingDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailBillingDelegate As EndOperationDelegate
        
        Private onWS_SendEmailBillingCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailGenerateBillingDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailGenerateBillingDelegate As EndOperationDelegate
        
        Private onWS_SendEmailGenerateBillingCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailBuktiPotongDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailBuktiPotongDelegate As EndOperationDelegate
        
        Private onWS_SendEmailBuktiPotongCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailBuktiPotongSaktiDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailBuktiPotongSaktiDelegate As EndOperationDelegate
        
        Private onWS_SendEmailBuktiPotongSaktiCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_SendEmailSubmitBNI, distinct from WS_SendEmailEBillingBNI near the end of
        ''' the list and from the WS_BNIVA operations.
        ''' </summary>
        Private onBeginWS_SendEmailSubmitBNIDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailSubmitBNIDelegate As EndOperationDelegate
        
        Private onWS_SendEmailSubmitBNICompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailGenerateBillingARDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailGenerateBillingARDelegate As EndOperationDelegate
        
        Private onWS_SendEmailGenerateBillingARCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailCloseChargeDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailCloseChargeDelegate As EndOperationDelegate
        
        Private onWS_SendEmailCloseChargeCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailARBillingDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailARBillingDelegate As EndOperationDelegate
        
        Private onWS_SendEmailARBillingCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailReminderDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailReminderDelegate As EndOperationDelegate
        
        Private onWS_SendEmailReminderCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailMemberDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailMemberDelegate As EndOperationDelegate
        
        Private onWS_SendEmailMemberCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailHandoverDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailHandoverDelegate As EndOperationDelegate
        
        Private onWS_SendEmailHandoverCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The WS_GetLocation and WS_GetAsset triples break the run of email operations with two
        ''' more lookup-style operations.
        ''' </summary>
        Private onBeginWS_GetLocationDelegate As BeginOperationDelegate
        
        Private onEndWS_GetLocationDelegate As EndOperationDelegate
        
        Private onWS_GetLocationCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_GetAssetDelegate As BeginOperationDelegate
        
        Private onEndWS_GetAssetDelegate As EndOperationDelegate
        
        Private onWS_GetAssetCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_RatingUpdate, followed by WS_CloseCare. Each completes through its own
        ''' callback.
        ''' </summary>
        Private onBeginWS_RatingUpdateDelegate As BeginOperationDelegate
        
        Private onEndWS_RatingUpdateDelegate As EndOperationDelegate
        
        Private onWS_RatingUpdateCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_CloseCareDelegate As BeginOperationDelegate
        
        Private onEndWS_CloseCareDelegate As EndOperationDelegate
        
        Private onWS_CloseCareCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_GetVersionNo. Its name is used as it stands, and its end delegate returns
        ''' the same untyped Object array as every other operation's.
        ''' </summary>
        Private onBeginWS_GetVersionNoDelegate As BeginOperationDelegate
        
        Private onEndWS_GetVersionNoDelegate As EndOperationDelegate
        
        Private onWS_GetVersionNoCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendMultipleNotificationDelegate As BeginOperationDelegate
        
        Private onEndWS_SendMultipleNotificationDelegate As EndOperationDelegate
        
        Private onWS_SendMultipleNotificationCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendSMSDelegate As BeginOperationDelegate
        
        Private onEndWS_SendSMSDelegate As EndOperationDelegate
        
        Private onWS_SendSMSCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Triple for WS_PGKey, declared like every other operation here with no special handling
        ''' in these fields.
        ''' </summary>
        Private onBeginWS_PGKeyDelegate As BeginOperationDelegate
        
        Private onEndWS_PGKeyDelegate As EndOperationDelegate
        
        Private onWS_PGKeyCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_VACreate, WS_VADelete, WS_VAReport and WS_VAReportTime each get their own triple, so
        ''' a create and a delete can be in flight together without sharing a callback.
        ''' </summary>
        Private onBeginWS_VACreateDelegate As BeginOperationDelegate
        
        Private onEndWS_VACreateDelegate As EndOperationDelegate
        
        Private onWS_VACreateCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_VADeleteDelegate As BeginOperationDelegate
        
        Private onEndWS_VADeleteDelegate As EndOperationDelegate
        
        Private onWS_VADeleteCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_VAReportDelegate As BeginOperationDelegate
        
        Private onEndWS_VAReportDelegate As EndOperationDelegate
        
        Private onWS_VAReportCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_VAReportTimeDelegate As BeginOperationDelegate
        
        Private onEndWS_VAReportTimeDelegate As EndOperationDelegate
        
        Private onWS_VAReportTimeCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' WS_BNIVASubmit, WS_BNIVACancel, WS_BNIVAWaitList and WS_BNIVAPenaltySubmit form the next
        ''' group of separate triples.
        ''' </summary>
        Private onBeginWS_BNIVASubmitDelegate As BeginOperationDelegate
        
        Private onEndWS_BNIVASubmitDelegate As EndOperationDelegate
        
        Private onWS_BNIVASubmitCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_BNIVACancelDelegate As BeginOperationDelegate
        
        Private onEndWS_BNIVACancelDelegate As EndOperationDelegate
        
        Private onWS_BNIVACancelCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_BNIVAWaitListDelegate As BeginOperationDelegate
        
        Private onEndWS_BNIVAWaitListDelegate As EndOperationDelegate
        
        Private onWS_BNIVAWaitListCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_BNIVAPenaltySubmitDelegate As BeginOperationDelegate
        
        Private onEndWS_BNIVAPenaltySubmitDelegate As EndOperationDelegate
        
        Private onWS_BNIVAPenaltySubmitCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private onBeginWS_SendEmailEBillingBNIDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailEBillingBNIDelegate As EndOperationDelegate
        
        Private onWS_SendEmailEBillingBNICompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Final triple, for WS_SendEmailEBilling. It is distinct from WS_SendEmailEBillingBNI just
        ''' above it, although the two names share a prefix.
        ''' </summary>
        Private onBeginWS_SendEmailEBillingDelegate As BeginOperationDelegate
        
        Private onEndWS_SendEmailEBillingDelegate As EndOperationDelegate
        
        Private onWS_SendEmailEBillingCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completed event for HelloWorld, typed with HelloWorldCompletedEventArgs, so handlers
        ''' receive the sender and that args object. In Visual Basic, raising an event with no
        ''' handlers does nothing, so a completion that nobody subscribed to finishes without any
        ''' visible effect.
        ''' </summary>
        Public Event HelloWorldCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.HelloWorldCompletedEventArgs)
        
        ''' <summary>
        ''' Handlers attach with AddHandler or through a WithEvents variable and a Handles clause.
        ''' Attaching the same handler twice makes it run twice per raise, and RemoveHandler removes
        ''' one attachment at a time.
        ''' </summary>
        Public Event WS_GetCompanyCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetCompanyCompletedEventArgs)
        
        ''' <summary>
        ''' Handlers of WS_GetPropertyCompleted, like those of every event here, run one after
        ''' another in the order they were attached. If one throws, the handlers after it do not run
        ''' for that raise.
        ''' </summary>
        Public Event WS_GetPropertyCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetPropertyCompletedEventArgs)
        
        Public Event WS_GetBuildingCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetBuildingCompletedEventArgs)
        
        Public Event WS_GetFloorCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetFloorCompletedEventArgs)
        
        Public Event WS_GetCurrencyCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetCurrencyCompletedEventArgs)
        
        Public Event WS_GetTaxCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetTaxCompletedEventArgs)
        
        ''' <summary>
        ''' The event keeps a reference to each handler's target. A form subscribed to
        ''' WS_GetCustomerCompleted therefore stays reachable for as long as this client does, until
        ''' the handler is removed.
        ''' </summary>
        Public Event WS_GetCustomerCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetCustomerCompletedEventArgs)
        
        Public Event WS_GetMenuAppCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetMenuAppCompletedEventArgs)
        
        Public Event WS_GetPeriodCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetPeriodCompletedEventArgs)
        
        Public Event WS_GetCountryCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetCountryCompletedEventArgs)
        
        Public Event WS_GetStateCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetStateCompletedEventArgs)
        
        Public Event WS_GetCustomerMappingCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetCustomerMappingCompletedEventArgs)
        
        Public Event WS_GetGuestMessageCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetGuestMessageCompletedEventArgs)
        
        Public Event WS_GetPreventiveCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetPreventiveCompletedEventArgs)
        
        Public Event WS_GetPreventiveDetailCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetPreventiveDetailCompletedEventArgs)
        
        Public Event WS_GetFeeCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetFeeCompletedEventArgs)
        
        ''' <summary>
        ''' WS_GetInvoiceCompleted and WS_GetInvoiceDetailCompleted are separate events, so a
        ''' handler for invoice headers does not see detail completions.
        ''' </summary>
        Public Event WS_GetInvoiceCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetInvoiceCompletedEventArgs)
        
        Public Event WS_GetPaymentGatewayCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetPaymentGatewayCompletedEventArgs)
        
        Public Event WS_GetInvoiceDetailCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetInvoiceDetailCompletedEventArgs)
        
        Public Event WS_GetAllocationCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetAllocationCompletedEventArgs)
        
        Public Event WS_GetAdditionCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetAdditionCompletedEventArgs)
        
        Public Event WS_GetAddDedCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetAddDedCompletedEventArgs)
        
        ''' <summary>
        ''' Each operation's event has its own args type, here WS_RegisterUserCompletedEventArgs. A
        ''' handler whose e parameter is typed for one operation's args class cannot attach to
        ''' another operation's event unless those types are related.
        ''' </summary>
        Public Event WS_RegisterUserCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_RegisterUserCompletedEventArgs)
        
        Public Event WS_RegisterUserHDCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_RegisterUserHDCompletedEventArgs)
        
        Public Event WS_UnRegisterUserCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_UnRegisterUserCompletedEventArgs)
        
        ''' <summary>
        ''' The events for WS_LoginUser, WS_LoginUserPortal and WS_LoginUserHD are independent, so
        ''' subscribing to one login variant does not report completions of the others.
        ''' </summary>
        Public Event WS_LoginUserCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_LoginUserCompletedEventArgs)
        
        Public Event WS_LoginUserPortalCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_LoginUserPortalCompletedEventArgs)
        
        Public Event WS_ProfileUserHDCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_ProfileUserHDCompletedEventArgs)
        
        Public Event WS_LoginUserHDCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_LoginUserHDCompletedEventArgs)
        
        Public Event WS_ChangePasswordCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_ChangePasswordCompletedEventArgs)
        
        Public Event WS_ChangePasswordHDCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_ChangePasswordHDCompletedEventArgs)
        
        ''' <summary>
        ''' Event for WS_GetNews. Its handler runs on whatever thread raises the event, so UI
        ''' updates belong in handlers only when the raise happens on the UI thread.
        ''' </summary>
        Public Event WS_GetNewsCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetNewsCompletedEventArgs)
        
        Public Event WS_GetCustomerServiceHeaderCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetCustomerServiceHeaderCompletedEventArgs)
        
        Public Event WS_GetUnitCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetUnitCompletedEventArgs)
        
        Public Event WS_GetMemberCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetMemberCompletedEventArgs)
        
        Public Event WS_GetCareTypeCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetCareTypeCompletedEventArgs)
        
        Public Event WS_GetPriorityCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetPriorityCompletedEventArgs)
        
        Public Event WS_GetCallTypeCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetCallTypeCompletedEventArgs)
        
        ''' <summary>
        ''' Event for WS_CreateCARE. It keeps the capitalised CARE spelling in both the event name
        ''' and the args type.
        ''' </summary>
        Public Event WS_CreateCARECompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_CreateCARECompletedEventArgs)
        
        Public Event WS_CreateUtilityCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_CreateUtilityCompletedEventArgs)
        
        Public Event WS_GetUtilityCustomerCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetUtilityCustomerCompletedEventArgs)
        
        Public Event WS_CloseGuestCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_CloseGuestCompletedEventArgs)
        
        Public Event WS_GetPaymentCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetPaymentCompletedEventArgs)
        
        Public Event WS_PaymentCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_PaymentCompletedEventArgs)
        
        ''' <summary>
        ''' WS_PayCompleted, WS_PaymentCompleted and WS_GetPaymentCompleted are three different
        ''' events, so a handler must attach to the one whose name matches the operation that was
        ''' started.
        ''' </summary>
        Public Event WS_PayCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_PayCompletedEventArgs)
        
        Public Event WS_GetMallCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetMallCompletedEventArgs)
        
        Public Event WS_GetChannelCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetChannelCompletedEventArgs)
        
        Public Event WS_UserLevelCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_UserLevelCompletedEventArgs)
        
        Public Event WS_UpdateUploadCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_UpdateUploadCompletedEventArgs)
        
        Public Event WS_SendSingleMessageCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendSingleMessageCompletedEventArgs)
        
        Public Event WS_SendMultipleMessageCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendMultipleMessageCompletedEventArgs)
        
        ''' <summary>
        ''' Event for WS_SendEmail, the first of the email-operation events. Each email variant
        ''' below has its own event and its own args type.
        ''' </summary>
        Public Event WS_SendEmailCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailCompletedEventArgs)
        
        Public Event WS_SendEmailEmployeeCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailEmployeeCompletedEventArgs)
        
        Public Event WS_SendEmailKwitansiCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailKwitansiCompletedEventArgs)
        
        Public Event WS_SendEmailCBReceiptCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailCBReceiptCompletedEventArgs)
        
        Public Event WS_SendEmailInviteCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailInviteCompletedEventArgs)
        
        Public Event WS_SendEmailInviteAssignmentEmployeeCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailInviteAssignmentEmployeeCompletedEventArgs)
        
        Public Event WS_SendEmailAssignmentCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailAssignmentCompletedEventArgs)
        
        ''' <summary>
        ''' The events for WS_ResetPassword and WS_ResetPasswordHD are separate, as their delegate
        ''' triples are.
        ''' </summary>
        Public Event WS_ResetPasswordCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_ResetPasswordCompletedEventArgs)
        
        Public Event WS_ResetPasswordHDCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_ResetPasswordHDCompletedEventArgs)
        
        Public Event WS_SendEmailCareCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailCareCompletedEventArgs)
        
        Public Event WS_SendEmailBillingCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailBillingCompletedEventArgs)
        
        Public Event WS_SendEmailGenerateBillingCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailGenerateBillingCompletedEventArgs)
        
        Public Event WS_SendEmailBuktiPotongCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailBuktiPotongCompletedEventArgs)
        
        Public Event WS_SendEmailBuktiPotongSaktiCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailBuktiPotongSaktiCompletedEventArgs)
        
        Public Event WS_SendEmailSubmitBNICompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailSubmitBNICompletedEventArgs)
        
        Public Event WS_SendEmailGenerateBillingARCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailGenerateBillingARCompletedEventArgs)
        
        Public Event WS_SendEmailCloseChargeCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailCloseChargeCompletedEventArgs)
        
        Public Event WS_SendEmailARBillingCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailARBillingCompletedEventArgs)
        
        Public Event WS_SendEmailReminderCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailReminderCompletedEventArgs)
        
        Public Event WS_SendEmailMemberCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailMemberCompletedEventArgs)
        
        Public Event WS_SendEmailHandoverCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailHandoverCompletedEventArgs)
        
        ''' <summary>
        ''' Event for WS_GetLocation. Handler order and exceptions follow the same event rules as
        ''' every other Completed event here.
        ''' </summary>
        Public Event WS_GetLocationCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetLocationCompletedEventArgs)
        
        Public Event WS_GetAssetCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetAssetCompletedEventArgs)
        
        Public Event WS_RatingUpdateCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_RatingUpdateCompletedEventArgs)
        
        Public Event WS_CloseCareCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_CloseCareCompletedEventArgs)
        
        Public Event WS_GetVersionNoCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_GetVersionNoCompletedEventArgs)
        
        ''' <summary>
        ''' Event for WS_SendMultipleNotification, separate from WS_SendMultipleMessageCompleted
        ''' declared earlier.
        ''' </summary>
        Public Event WS_SendMultipleNotificationCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendMultipleNotificationCompletedEventArgs)
        
        Public Event WS_SendSMSCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendSMSCompletedEventArgs)
        
        ''' <summary>
        ''' Event for WS_PGKey. As with every event here, it carries its outcome only in its own
        ''' typed args class.
        ''' </summary>
        Public Event WS_PGKeyCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_PGKeyCompletedEventArgs)
        
        Public Event WS_VACreateCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_VACreateCompletedEventArgs)
        
        Public Event WS_VADeleteCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_VADeleteCompletedEventArgs)
        
        Public Event WS_VAReportCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_VAReportCompletedEventArgs)
        
        Public Event WS_VAReportTimeCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_VAReportTimeCompletedEventArgs)
        
        ''' <summary>
        ''' The events for the WS_BNIVA operations follow, one per operation, matching the four
        ''' triples declared for them.
        ''' </summary>
        Public Event WS_BNIVASubmitCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_BNIVASubmitCompletedEventArgs)
        
        Public Event WS_BNIVACancelCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_BNIVACancelCompletedEventArgs)
        
        Public Event WS_BNIVAWaitListCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_BNIVAWaitListCompletedEventArgs)
        
        Public Event WS_BNIVAPenaltySubmitCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_BNIVAPenaltySubmitCompletedEventArgs)
        
        Public Event WS_SendEmailEBillingBNICompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailEBillingBNICompletedEventArgs)
        
        ''' <summary>
        ''' Last Completed event, for WS_SendEmailEBilling. The events list the operations in the
        ''' same order as the delegate triples above, which keeps each event easy to pair with its
        ''' three fields.
        ''' </summary>
        Public Event WS_SendEmailEBillingCompleted As System.EventHandler(Of BPM00100Front.WS_GetPropertyRef.WS_SendEmailEBillingCompletedEventArgs)
        
    End Class
    
End Namespace
