' Declares the client-side SOAP contract that this front end uses to call a remote service for
' lookups, logins and registrations, service requests, utility readings, payments, and outgoing
' mail, SMS and push messages. Each operation appears three times: a blocking method, and a
' Begin/End pair that sends the same message asynchronously under the same Action. XmlSerializer
' writes the arguments as elements named exactly like the parameters, in declaration order.
' Results come back either as a single string or as an array of DTO types. Nothing is stored
' between calls, so each call is one independent request and reply, and calls can be made in any
' order.
Namespace WS_GetPropertyRef
    
    ''' <summary>
    ''' The WCF client stack uses ConfigurationName to find this contract's endpoint in the
    ''' configuration file. Changing the string therefore means changing the endpoint's contract
    ''' entry to match, while renaming the interface alone does not. No Namespace is given, so the
    ''' contract uses the default contract namespace, which also prefixes every Action below. The
    ''' GeneratedCode attribute marks these declarations as produced by a tool from service
    ''' metadata, so hand edits are replaced when the reference is refreshed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="WS_GetPropertyRef.WS_BMSSoap")>  _
    Public Interface WS_BMSSoap
        
        ''' <summary>
        ''' XmlSerializerFormat makes requests and replies go through XmlSerializer instead of the
        ''' data contract serializer, and SupportFaults lets declared SOAP faults be read with it
        ''' too. ReplyAction "*" makes the client accept a reply whatever its Action header says.
        ''' HelloWorld takes no arguments, so its request body is an empty wrapper element and its
        ''' result is the returned string.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/HelloWorld", ReplyAction:="*")>  _
        Function HelloWorld() As String
        
        ''' <summary>
        ''' AsyncPattern:=true plus an Action equal to the blocking method's makes WCF treat this
        ''' pair and HelloWorld as one operation. The operation name is the method name with the
        ''' Begin prefix removed. WCF accepts the signature only if callback and asyncState come
        ''' last, after every message parameter. asyncState is handed back unchanged as the
        ''' AsyncState of the returned IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/HelloWorld", ReplyAction:="*")>  _
        Function BeginHelloWorld(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End methods carry no attribute. WCF finds each one by the name End plus the operation
        ''' name, and a Begin method without its End makes the contract fail to load, so both must
        ''' be renamed together. EndHelloWorld must receive the IAsyncResult that BeginHelloWorld
        ''' returned. If called before the reply arrives it blocks until it does, and it rethrows
        ''' any fault or communication error raised by the call.
        ''' </summary>
        Function EndHelloWorld(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' The four strings go on the wire as the elements CoId, CdTyp, CdId and CdCount, in that
        ''' order. CdCount is declared String like the rest, so the caller must turn any numeric
        ''' value into text first. The reply is deserialized into a CompanyDTO array. The contract
        ''' promises neither a non-null array nor any element count, so callers should handle both
        ''' Nothing and a zero-length array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetCompany", ReplyAction:="*")>  _
        Function WS_GetCompany(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String) As CompanyDTO()
        
        ''' <summary>
        ''' Example of the asynchronous flow: BeginWS_GetCompany("A", "B", "C", "1", cb, tag)
        ''' returns at once. When the reply is in, cb runs with an IAsyncResult whose AsyncState is
        ''' tag, and passing that same object to EndWS_GetCompany yields the CompanyDTO array. The
        ''' callback may run on a worker thread, so any UI update made from it must be marshalled to
        ''' the UI thread.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetCompany", ReplyAction:="*")>  _
        Function BeginWS_GetCompany(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Each BeginWS_GetCompany call is to be matched by exactly one call here with its own
        ''' IAsyncResult. This is the point where either the CompanyDTO array or the call's
        ''' exception surfaces.
        ''' </summary>
        Function EndWS_GetCompany(ByVal result As System.IAsyncResult) As CompanyDTO()
        
        ''' <summary>
        ''' A two-key lookup, CoId then PropertyId, answered with a PropertyDTO array. The parameter
        ''' names are also the XML element names. Changing their spelling or case changes what is
        ''' sent, even though the VB code still compiles, and the receiving side must then match it.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetProperty", ReplyAction:="*")>  _
        Function WS_GetProperty(ByVal CoId As String, ByVal PropertyId As String) As PropertyDTO()
        
        ''' <summary>
        ''' The message built from CoId and PropertyId is the same whether the caller uses this form
        ''' or the blocking WS_GetProperty, because both share one Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetProperty", ReplyAction:="*")>  _
        Function BeginWS_GetProperty(ByVal CoId As String, ByVal PropertyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Gives the PropertyDTO array the blocking form would return, or throws what it would
        ''' throw, once the reply for this IAsyncResult is in.
        ''' </summary>
        Function EndWS_GetProperty(ByVal result As System.IAsyncResult) As PropertyDTO()
        
        ''' <summary>
        ''' Adds BuildingId after the two keys of WS_GetProperty. The lookups from property down to
        ''' unit each append one more trailing id, so arguments passed by position must keep the
        ''' order CoId, PropertyId, BuildingId.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetBuilding", ReplyAction:="*")>  _
        Function WS_GetBuilding(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String) As BuildingDTO()
        
        ''' <summary>
        ''' Five arguments in all: the three message strings, then callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetBuilding", ReplyAction:="*")>  _
        Function BeginWS_GetBuilding(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetBuilding(ByVal result As System.IAsyncResult) As BuildingDTO()
        
        ''' <summary>
        ''' Four ids ending with FloorId, answered with a FloorDTO array. All four are Strings, so
        ''' swapping two of them compiles silently and only changes which element each value lands
        ''' in.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetFloor", ReplyAction:="*")>  _
        Function WS_GetFloor(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String) As FloorDTO()
        
        ''' <summary>
        ''' Both Begin and the blocking form carry this same Action, so an endpoint configured for
        ''' one serves the other without extra setup.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetFloor", ReplyAction:="*")>  _
        Function BeginWS_GetFloor(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetFloor(ByVal result As System.IAsyncResult) As FloorDTO()
        
        ''' <summary>
        ''' CurrencyId is the only argument. Unlike most lookups here, no company key is sent.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetCurrency", ReplyAction:="*")>  _
        Function WS_GetCurrency(ByVal CurrencyId As String) As CurrencyDTO()
        
        ''' <summary>
        ''' The request carries the single CurrencyId element, and End yields the CurrencyDTO array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetCurrency", ReplyAction:="*")>  _
        Function BeginWS_GetCurrency(ByVal CurrencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetCurrency(ByVal result As System.IAsyncResult) As CurrencyDTO()
        
        ''' <summary>
        ''' CoId and TaxCode, in that order, answered with a TaxDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetTax", ReplyAction:="*")>  _
        Function WS_GetTax(ByVal CoId As String, ByVal TaxCode As String) As TaxDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetTax", ReplyAction:="*")>  _
        Function BeginWS_GetTax(ByVal CoId As String, ByVal TaxCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetTax(ByVal result As System.IAsyncResult) As TaxDTO()
        
        ''' <summary>
        ''' Same four arguments as WS_GetCompany, with the same names and order, but a different
        ''' Action and a CustomerDTO reply. One set of argument values can feed both calls, and only
        ''' the Action decides which operation the request reaches.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetCustomer", ReplyAction:="*")>  _
        Function WS_GetCustomer(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String) As CustomerDTO()
        
        ''' <summary>
        ''' Mirrors BeginWS_GetCompany slot for slot. Only the Action and the type End returns
        ''' differ.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetCustomer", ReplyAction:="*")>  _
        Function BeginWS_GetCustomer(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetCustomer(ByVal result As System.IAsyncResult) As CustomerDTO()
        
        ''' <summary>
        ''' UserId alone is sent, and the reply is a MenuAppDTO array. No company key travels with
        ''' it.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetMenuApp", ReplyAction:="*")>  _
        Function WS_GetMenuApp(ByVal UserId As String) As MenuAppDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetMenuApp", ReplyAction:="*")>  _
        Function BeginWS_GetMenuApp(ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetMenuApp(ByVal result As System.IAsyncResult) As MenuAppDTO()
        
        ''' <summary>
        ''' CYear is a String element, so a year held in an Integer variable y must be sent as
        ''' y.ToString(). The reply is a PeriodDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetPeriod", ReplyAction:="*")>  _
        Function WS_GetPeriod(ByVal CoId As String, ByVal CYear As String) As PeriodDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetPeriod", ReplyAction:="*")>  _
        Function BeginWS_GetPeriod(ByVal CoId As String, ByVal CYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetPeriod(ByVal result As System.IAsyncResult) As PeriodDTO()
        
        ''' <summary>
        ''' CountryCode alone, answered with a CountryDTO array. WS_GetState below sends CountryCode
        ''' first under the same element name and adds StateCode.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetCountry", ReplyAction:="*")>  _
        Function WS_GetCountry(ByVal CountryCode As String) As CountryDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetCountry", ReplyAction:="*")>  _
        Function BeginWS_GetCountry(ByVal CountryCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetCountry(ByVal result As System.IAsyncResult) As CountryDTO()
        
        ''' <summary>
        ''' CountryCode then StateCode, answered with a StateDTO array. Neither this nor
        ''' WS_GetCountry sends a company key.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetState", ReplyAction:="*")>  _
        Function WS_GetState(ByVal CountryCode As String, ByVal StateCode As String) As StateDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetState", ReplyAction:="*")>  _
        Function BeginWS_GetState(ByVal CountryCode As String, ByVal StateCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetState(ByVal result As System.IAsyncResult) As StateDTO()
        
        ''' <summary>
        ''' Extends the WS_GetCompany and WS_GetCustomer argument set with a fifth element, MCustId,
        ''' after CdCount. The reply is a CustomerMappingDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetCustomerMapping", ReplyAction:="*")>  _
        Function WS_GetCustomerMapping(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal MCustId As String) As CustomerMappingDTO()
        
        ''' <summary>
        ''' Seven parameters: the five message strings, then callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetCustomerMapping", ReplyAction:="*")>  _
        Function BeginWS_GetCustomerMapping(ByVal CoId As String, ByVal CdTyp As String, ByVal CdId As String, ByVal CdCount As String, ByVal MCustId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetCustomerMapping(ByVal result As System.IAsyncResult) As CustomerMappingDTO()
        
        ''' <summary>
        ''' CoId plus CustomerId, answered with a GuestDTO array. WS_CloseGuest further on takes
        ''' CompanyId and MessageNo instead, so neither key name carries over between the two calls.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetGuestMessage", ReplyAction:="*")>  _
        Function WS_GetGuestMessage(ByVal CoId As String, ByVal CustomerId As String) As GuestDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetGuestMessage", ReplyAction:="*")>  _
        Function BeginWS_GetGuestMessage(ByVal CoId As String, ByVal CustomerId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetGuestMessage(ByVal result As System.IAsyncResult) As GuestDTO()
        
        ''' <summary>
        ''' CoId, PropertyId, BuildingId, then AssetCode, answered with a PreventiveMaintenanceDTO
        ''' array. The reply type's name differs from the operation's, so consuming code must use
        ''' PreventiveMaintenanceDTO.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetPreventive", ReplyAction:="*")>  _
        Function WS_GetPreventive(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal AssetCode As String) As PreventiveMaintenanceDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetPreventive", ReplyAction:="*")>  _
        Function BeginWS_GetPreventive(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal AssetCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetPreventive(ByVal result As System.IAsyncResult) As PreventiveMaintenanceDTO()
        
        ''' <summary>
        ''' CoId, AssetCode and TaskDate. TaskDate is plain text that XmlSerializer sends untouched,
        ''' so the caller alone decides its date format, and the contract enforces none.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetPreventiveDetail", ReplyAction:="*")>  _
        Function WS_GetPreventiveDetail(ByVal CoId As String, ByVal AssetCode As String, ByVal TaskDate As String) As PreventiveDetailDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetPreventiveDetail", ReplyAction:="*")>  _
        Function BeginWS_GetPreventiveDetail(ByVal CoId As String, ByVal AssetCode As String, ByVal TaskDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetPreventiveDetail(ByVal result As System.IAsyncResult) As PreventiveDetailDTO()
        
        ''' <summary>
        ''' Only CoId is sent, and the reply is a FeeDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetFee", ReplyAction:="*")>  _
        Function WS_GetFee(ByVal CoId As String) As FeeDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetFee", ReplyAction:="*")>  _
        Function BeginWS_GetFee(ByVal CoId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetFee(ByVal result As System.IAsyncResult) As FeeDTO()
        
        ''' <summary>
        ''' The company key here is the element CompanyId rather than CoId. The two spellings are
        ''' different XML names, so they cannot be swapped between operations. Outstanding is also a
        ''' String, so any flag value travels as text. The reply is an InvoiceDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetInvoice", ReplyAction:="*")>  _
        Function WS_GetInvoice(ByVal CompanyId As String, ByVal TenantId As String, ByVal Outstanding As String) As InvoiceDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetInvoice", ReplyAction:="*")>  _
        Function BeginWS_GetInvoice(ByVal CompanyId As String, ByVal TenantId As String, ByVal Outstanding As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetInvoice(ByVal result As System.IAsyncResult) As InvoiceDTO()
        
        ''' <summary>
        ''' CoId alone, answered with a PaymentGatewayDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetPaymentGateway", ReplyAction:="*")>  _
        Function WS_GetPaymentGateway(ByVal CoId As String) As PaymentGatewayDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetPaymentGateway", ReplyAction:="*")>  _
        Function BeginWS_GetPaymentGateway(ByVal CoId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetPaymentGateway(ByVal result As System.IAsyncResult) As PaymentGatewayDTO()
        
        ''' <summary>
        ''' CompanyId, DeptCd, then InvGrpRefNo, answered with an InvoiceDetailDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetInvoiceDetail", ReplyAction:="*")>  _
        Function WS_GetInvoiceDetail(ByVal CompanyId As String, ByVal DeptCd As String, ByVal InvGrpRefNo As String) As InvoiceDetailDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetInvoiceDetail", ReplyAction:="*")>  _
        Function BeginWS_GetInvoiceDetail(ByVal CompanyId As String, ByVal DeptCd As String, ByVal InvGrpRefNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetInvoiceDetail(ByVal result As System.IAsyncResult) As InvoiceDetailDTO()
        
        ''' <summary>
        ''' A five-part key: CompanyId, DeptCd, TrTyp, StrTyp, RefNo. WS_GetAddition uses the same
        ''' key, and WS_GetAddDed uses it followed by Type. The reply is an AllocDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetAllocation", ReplyAction:="*")>  _
        Function WS_GetAllocation(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String) As AllocDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetAllocation", ReplyAction:="*")>  _
        Function BeginWS_GetAllocation(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetAllocation(ByVal result As System.IAsyncResult) As AllocDTO()
        
        ''' <summary>
        ''' Same five arguments in the same order as WS_GetAllocation. Only the Action and the
        ''' AdditionDTO reply differ.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetAddition", ReplyAction:="*")>  _
        Function WS_GetAddition(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String) As AdditionDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetAddition", ReplyAction:="*")>  _
        Function BeginWS_GetAddition(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetAddition(ByVal result As System.IAsyncResult) As AdditionDTO()
        
        ''' <summary>
        ''' A sixth argument, sent as the element Type, follows RefNo. The reply is an AddDedDTO
        ''' array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetAddDed", ReplyAction:="*")>  _
        Function WS_GetAddDed(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal Type As String) As AddDedDTO()
        
        ''' <summary>
        ''' Eight parameters: the six message strings, then callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetAddDed", ReplyAction:="*")>  _
        Function BeginWS_GetAddDed(ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetAddDed(ByVal result As System.IAsyncResult) As AddDedDTO()
        
        ''' <summary>
        ''' Seven strings, with a plain String reply rather than a DTO array, so the reply carries
        ''' only text. Password and VeriCode are serialized like every other string parameter, and
        ''' how they are protected in transit is set by the binding, not by this contract.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_RegisterUser", ReplyAction:="*")>  _
        Function WS_RegisterUser(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal TenantId As String, ByVal TokenId As String, ByVal DeviceId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_RegisterUser", ReplyAction:="*")>  _
        Function BeginWS_RegisterUser(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal TenantId As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_RegisterUser(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Same slots as WS_RegisterUser, except that EmplId takes the fifth position where
        ''' TenantId was, and the reply is a StatusDTO array instead of a String. Reusing a
        ''' positional call from WS_RegisterUser would put a tenant value into the EmplId element.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_RegisterUserHD", ReplyAction:="*")>  _
        Function WS_RegisterUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal EmplId As String, ByVal TokenId As String, ByVal DeviceId As String) As StatusDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_RegisterUserHD", ReplyAction:="*")>  _
        Function BeginWS_RegisterUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal Password As String, ByVal EmplId As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_RegisterUserHD(ByVal result As System.IAsyncResult) As StatusDTO()
        
        ''' <summary>
        ''' Same three parameters in the same order as WS_ResetPassword, with a String reply. The
        ''' two calls differ only by Action.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_UnRegisterUser", ReplyAction:="*")>  _
        Function WS_UnRegisterUser(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_UnRegisterUser", ReplyAction:="*")>  _
        Function BeginWS_UnRegisterUser(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_UnRegisterUser(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CoId, EmailId, Password, TokenId and DeviceId, answered with a MemberDTO array.
        ''' WS_LoginUserPortal and WS_ProfileUserHD take exactly the same five elements.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_LoginUser", ReplyAction:="*")>  _
        Function WS_LoginUser(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String) As MemberDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_LoginUser", ReplyAction:="*")>  _
        Function BeginWS_LoginUser(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_LoginUser(ByVal result As System.IAsyncResult) As MemberDTO()
        
        ''' <summary>
        ''' Same arguments as WS_LoginUser, but the reply is a single String. It cannot stand in
        ''' where code reads MemberDTO fields.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_LoginUserPortal", ReplyAction:="*")>  _
        Function WS_LoginUserPortal(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_LoginUserPortal", ReplyAction:="*")>  _
        Function BeginWS_LoginUserPortal(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_LoginUserPortal(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Same five elements as WS_LoginUser and the same MemberDTO array reply, under its own
        ''' Action.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_ProfileUserHD", ReplyAction:="*")>  _
        Function WS_ProfileUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String) As MemberDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_ProfileUserHD", ReplyAction:="*")>  _
        Function BeginWS_ProfileUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_ProfileUserHD(ByVal result As System.IAsyncResult) As MemberDTO()
        
        ''' <summary>
        ''' Adds ClientId and ClientSecret after DeviceId, giving seven strings, and returns a
        ''' LoginDTO array rather than MemberDTO.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_LoginUserHD", ReplyAction:="*")>  _
        Function WS_LoginUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal ClientId As String, ByVal ClientSecret As String) As LoginDTO()
        
        ''' <summary>
        ''' Nine parameters: the seven message strings, then callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_LoginUserHD", ReplyAction:="*")>  _
        Function BeginWS_LoginUserHD(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TokenId As String, ByVal DeviceId As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_LoginUserHD(ByVal result As System.IAsyncResult) As LoginDTO()
        
        ''' <summary>
        ''' Password comes third, TenantId fourth, and OldPassword last. All five are Strings, so a
        ''' positional call that puts the old value third would silently send it as the new
        ''' Password.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_ChangePassword", ReplyAction:="*")>  _
        Function WS_ChangePassword(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TenantId As String, ByVal OldPassword As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_ChangePassword", ReplyAction:="*")>  _
        Function BeginWS_ChangePassword(ByVal CoId As String, ByVal EmailId As String, ByVal Password As String, ByVal TenantId As String, ByVal OldPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_ChangePassword(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Six strings. CdId is inserted second, EmplId sits where WS_ChangePassword has TenantId,
        ''' and OldPassword stays last. The reply is a String.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_ChangePasswordHD", ReplyAction:="*")>  _
        Function WS_ChangePasswordHD(ByVal CoId As String, ByVal CdId As String, ByVal EmailId As String, ByVal Password As String, ByVal EmplId As String, ByVal OldPassword As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_ChangePasswordHD", ReplyAction:="*")>  _
        Function BeginWS_ChangePasswordHD(ByVal CoId As String, ByVal CdId As String, ByVal EmailId As String, ByVal Password As String, ByVal EmplId As String, ByVal OldPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_ChangePasswordHD(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CoId and NewsCd, answered with a NewsDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetNews", ReplyAction:="*")>  _
        Function WS_GetNews(ByVal CoId As String, ByVal NewsCd As String) As NewsDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetNews", ReplyAction:="*")>  _
        Function BeginWS_GetNews(ByVal CoId As String, ByVal NewsCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetNews(ByVal result As System.IAsyncResult) As NewsDTO()
        
        ''' <summary>
        ''' CoId, TenantId, CallNo and Outstanding, all text, answered with a CSHeaderDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetCustomerServiceHeader", ReplyAction:="*")>  _
        Function WS_GetCustomerServiceHeader(ByVal CoId As String, ByVal TenantId As String, ByVal CallNo As String, ByVal Outstanding As String) As CSHeaderDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetCustomerServiceHeader", ReplyAction:="*")>  _
        Function BeginWS_GetCustomerServiceHeader(ByVal CoId As String, ByVal TenantId As String, ByVal CallNo As String, ByVal Outstanding As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetCustomerServiceHeader(ByVal result As System.IAsyncResult) As CSHeaderDTO()
        
        ''' <summary>
        ''' The four location ids of WS_GetFloor followed by TenantId, answered with a UnitDTO
        ''' array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetUnit", ReplyAction:="*")>  _
        Function WS_GetUnit(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal TenantId As String) As UnitDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetUnit", ReplyAction:="*")>  _
        Function BeginWS_GetUnit(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetUnit(ByVal result As System.IAsyncResult) As UnitDTO()
        
        ''' <summary>
        ''' CompanyId and TenantId, answered with the same MemberDTO array type that WS_LoginUser
        ''' returns, so both replies can be handled by the same code.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetMember", ReplyAction:="*")>  _
        Function WS_GetMember(ByVal CompanyId As String, ByVal TenantId As String) As MemberDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetMember", ReplyAction:="*")>  _
        Function BeginWS_GetMember(ByVal CompanyId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetMember(ByVal result As System.IAsyncResult) As MemberDTO()
        
        ''' <summary>
        ''' CareCategoryId alone, answered with a CallerCategoryDTO array. The reply type's name
        ''' does not follow the operation's, so consumers must use CallerCategoryDTO.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetCareType", ReplyAction:="*")>  _
        Function WS_GetCareType(ByVal CareCategoryId As String) As CallerCategoryDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetCareType", ReplyAction:="*")>  _
        Function BeginWS_GetCareType(ByVal CareCategoryId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetCareType(ByVal result As System.IAsyncResult) As CallerCategoryDTO()
        
        ''' <summary>
        ''' PriorityId alone, answered with a PriorityDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetPriority", ReplyAction:="*")>  _
        Function WS_GetPriority(ByVal PriorityId As String) As PriorityDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetPriority", ReplyAction:="*")>  _
        Function BeginWS_GetPriority(ByVal PriorityId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetPriority(ByVal result As System.IAsyncResult) As PriorityDTO()
        
        ''' <summary>
        ''' CompanyId then CallTypeId, answered with a CallTypeDTO array. WS_CreateCARE names its
        ''' matching element CalltypeId with a lowercase t, and XML treats that as a different name.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetCallType", ReplyAction:="*")>  _
        Function WS_GetCallType(ByVal CompanyId As String, ByVal CallTypeId As String) As CallTypeDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetCallType", ReplyAction:="*")>  _
        Function BeginWS_GetCallType(ByVal CompanyId As String, ByVal CallTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetCallType(ByVal result As System.IAsyncResult) As CallTypeDTO()
        
        ''' <summary>
        ''' Seventeen string elements: the location ids CompanyId through AUnitId, then TenantId,
        ''' CallerName, CallerCategory, Description, CalltypeId, Priority, ImageFile, ImageFile2,
        ''' ImageFile3, UserId and AssetCd. The three ImageFile values go into the body as given, so
        ''' their length counts directly against the binding's maximum message size. The reply is a
        ''' StatusDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_CreateCARE", ReplyAction:="*")>  _
        Function WS_CreateCARE(ByVal CompanyId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal TenantId As String, ByVal CallerName As String, ByVal CallerCategory As String, ByVal Description As String, ByVal CalltypeId As String, ByVal Priority As String, ByVal ImageFile As String, ByVal ImageFile2 As String, ByVal ImageFile3 As String, ByVal UserId As String, ByVal AssetCd As String) As StatusDTO()
        
        ''' <summary>
        ''' Nineteen parameters: the seventeen message strings, then callback and asyncState. The
        ''' order must match WS_CreateCARE exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_CreateCARE", ReplyAction:="*")>  _
        Function BeginWS_CreateCARE(ByVal CompanyId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal TenantId As String, ByVal CallerName As String, ByVal CallerCategory As String, ByVal Description As String, ByVal CalltypeId As String, ByVal Priority As String, ByVal ImageFile As String, ByVal ImageFile2 As String, ByVal ImageFile3 As String, ByVal UserId As String, ByVal AssetCd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Yields the StatusDTO array for the request started with the matching BeginWS_CreateCARE.
        ''' </summary>
        Function EndWS_CreateCARE(ByVal result As System.IAsyncResult) As StatusDTO()
        
        ''' <summary>
        ''' Twenty-nine arguments: twenty-six Strings plus three Decimals, LWBPEnd, WBPEnd and
        ''' BebanBersama, in positions twenty to twenty-two. Decimals are value types, so they are
        ''' always sent, and zero goes out as 0 rather than being left out. XmlSerializer writes
        ''' them culture-invariant, so 12.5 is sent as "12.5" even where the UI uses a comma
        ''' separator. The reply is a String.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_CreateUtility", ReplyAction:="*")>  _
        Function WS_CreateUtility(ByVal CoId As String, ByVal PropId As String, ByVal BldId As String, ByVal FlrId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal ServId As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal AgreNo As String, ByVal UtySeqNo As String, ByVal UtyNo As String, ByVal StartDt As String, ByVal EndDt As String, ByVal UtyPrd As String, ByVal LWBPEnd As Decimal, ByVal WBPEnd As Decimal, ByVal BebanBersama As Decimal, ByVal ProcFl As String, ByVal InputTyp As String, ByVal ImgMeter1 As String, ByVal ImgMeter2 As String, ByVal ImgMeter3 As String, ByVal UsrId As String, ByVal Mode As String) As String
        
        ''' <summary>
        ''' Thirty-one parameters: the twenty-nine message values in the same order, with the three
        ''' Decimals still at positions twenty to twenty-two, then callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_CreateUtility", ReplyAction:="*")>  _
        Function BeginWS_CreateUtility(ByVal CoId As String, ByVal PropId As String, ByVal BldId As String, ByVal FlrId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal ServId As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal AgreNo As String, ByVal UtySeqNo As String, ByVal UtyNo As String, ByVal StartDt As String, ByVal EndDt As String, ByVal UtyPrd As String, ByVal LWBPEnd As Decimal, ByVal WBPEnd As Decimal, ByVal BebanBersama As Decimal, ByVal ProcFl As String, ByVal InputTyp As String, ByVal ImgMeter1 As String, ByVal ImgMeter2 As String, ByVal ImgMeter3 As String, ByVal UsrId As String, ByVal Mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the String reply of WS_CreateUtility for this IAsyncResult.
        ''' </summary>
        Function EndWS_CreateUtility(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Twelve strings, answered with a UtilityCustDTO array. The location elements here are
        ''' named PropertyId, BuildingId and FloorId, while WS_CreateUtility names them PropId,
        ''' BldId and FlrId. The same values therefore go out under different element names in the
        ''' two calls.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetUtilityCustomer", ReplyAction:="*")>  _
        Function WS_GetUtilityCustomer(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal UtyTyp As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal UserId As String, ByVal Mode As String) As UtilityCustDTO()
        
        ''' <summary>
        ''' Fourteen parameters: the twelve strings ending with UserId and Mode, then callback and
        ''' asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetUtilityCustomer", ReplyAction:="*")>  _
        Function BeginWS_GetUtilityCustomer(ByVal CoId As String, ByVal PropertyId As String, ByVal BuildingId As String, ByVal FloorId As String, ByVal UnitId As String, ByVal AUnitId As String, ByVal UtyTyp As String, ByVal SeqNo As String, ByVal ServTpCd As String, ByVal InvPrd As String, ByVal UserId As String, ByVal Mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetUtilityCustomer(ByVal result As System.IAsyncResult) As UtilityCustDTO()
        
        ''' <summary>
        ''' CompanyId, MessageNo and UserId, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_CloseGuest", ReplyAction:="*")>  _
        Function WS_CloseGuest(ByVal CompanyId As String, ByVal MessageNo As String, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_CloseGuest", ReplyAction:="*")>  _
        Function BeginWS_CloseGuest(ByVal CompanyId As String, ByVal MessageNo As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_CloseGuest(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CompanyId and TenantId, answered with a PaymentDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetPayment", ReplyAction:="*")>  _
        Function WS_GetPayment(ByVal CompanyId As String, ByVal TenantId As String) As PaymentDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetPayment", ReplyAction:="*")>  _
        Function BeginWS_GetPayment(ByVal CompanyId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetPayment(ByVal result As System.IAsyncResult) As PaymentDTO()
        
        ''' <summary>
        ''' PayFlag comes first, ahead of the company key. Amount and RemainingAmount are Strings,
        ''' so the caller chooses the number format: under a culture with comma decimals,
        ''' 1500.5.ToString() becomes "1500,5", and that text is sent unchanged. The key element is
        ''' spelled Refno with a lowercase n, unlike RefNo in WS_GetAllocation. The reply is a
        ''' StatusDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_Payment", ReplyAction:="*")>  _
        Function WS_Payment(ByVal PayFlag As String, ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal Amount As String, ByVal RemainingAmount As String, ByVal Transidmerchant As String, ByVal UserId As String, ByVal EmailId As String) As StatusDTO()
        
        ''' <summary>
        ''' Thirteen parameters: the eleven strings from PayFlag to EmailId, then callback and
        ''' asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_Payment", ReplyAction:="*")>  _
        Function BeginWS_Payment(ByVal PayFlag As String, ByVal CompanyId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal Amount As String, ByVal RemainingAmount As String, ByVal Transidmerchant As String, ByVal UserId As String, ByVal EmailId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_Payment(ByVal result As System.IAsyncResult) As StatusDTO()
        
        ''' <summary>
        ''' CoId, Transidmerchant, Amount and UserId, all text, answered with a PayDTO array.
        ''' Transidmerchant is spelled exactly as in WS_Payment, so one value can be passed to both
        ''' under the same element name.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_Pay", ReplyAction:="*")>  _
        Function WS_Pay(ByVal CoId As String, ByVal Transidmerchant As String, ByVal Amount As String, ByVal UserId As String) As PayDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_Pay", ReplyAction:="*")>  _
        Function BeginWS_Pay(ByVal CoId As String, ByVal Transidmerchant As String, ByVal Amount As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_Pay(ByVal result As System.IAsyncResult) As PayDTO()
        
        ''' <summary>
        ''' CoId and PropertyId, answered with a MallDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetMall", ReplyAction:="*")>  _
        Function WS_GetMall(ByVal CoId As String, ByVal PropertyId As String) As MallDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetMall", ReplyAction:="*")>  _
        Function BeginWS_GetMall(ByVal CoId As String, ByVal PropertyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetMall(ByVal result As System.IAsyncResult) As MallDTO()
        
        ''' <summary>
        ''' CoId and MallId, answered with a ChannelDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetChannel", ReplyAction:="*")>  _
        Function WS_GetChannel(ByVal CoId As String, ByVal MallId As String) As ChannelDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetChannel", ReplyAction:="*")>  _
        Function BeginWS_GetChannel(ByVal CoId As String, ByVal MallId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetChannel(ByVal result As System.IAsyncResult) As ChannelDTO()
        
        ''' <summary>
        ''' Three strings, CoId, UserId and Code, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_UserLevel", ReplyAction:="*")>  _
        Function WS_UserLevel(ByVal CoId As String, ByVal UserId As String, ByVal Code As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_UserLevel", ReplyAction:="*")>  _
        Function BeginWS_UserLevel(ByVal CoId As String, ByVal UserId As String, ByVal Code As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_UserLevel(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CoId, UserId, StrType and strMessage. The lowercase s of strMessage is part of the
        ''' element name sent. The reply is a String.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_UpdateUpload", ReplyAction:="*")>  _
        Function WS_UpdateUpload(ByVal CoId As String, ByVal UserId As String, ByVal StrType As String, ByVal strMessage As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_UpdateUpload", ReplyAction:="*")>  _
        Function BeginWS_UpdateUpload(ByVal CoId As String, ByVal UserId As String, ByVal StrType As String, ByVal strMessage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_UpdateUpload(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Badge is an Integer and goes out as xs:int, so only values in the Int32 range can be
        ''' passed, and an unset Badge is sent as 0. The other seven are Strings.
        ''' WS_SendMultipleMessage and WS_SendMultipleNotification share this exact eight-parameter
        ''' list.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendSingleMessage", ReplyAction:="*")>  _
        Function WS_SendSingleMessage(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String) As String
        
        ''' <summary>
        ''' Ten parameters: the eight message values with Badge sixth, then callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendSingleMessage", ReplyAction:="*")>  _
        Function BeginWS_SendSingleMessage(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendSingleMessage(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Parameter list identical to WS_SendSingleMessage. Only the Action separates the two
        ''' calls.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendMultipleMessage", ReplyAction:="*")>  _
        Function WS_SendMultipleMessage(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendMultipleMessage", ReplyAction:="*")>  _
        Function BeginWS_SendMultipleMessage(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendMultipleMessage(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' ProcessId and VeriCode, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmail", ReplyAction:="*")>  _
        Function WS_SendEmail(ByVal ProcessId As String, ByVal VeriCode As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmail", ReplyAction:="*")>  _
        Function BeginWS_SendEmail(ByVal ProcessId As String, ByVal VeriCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmail(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' ProcessId, VeriCode and ProcId. ProcessId and ProcId are separate elements and separate
        ''' values.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailEmployee", ReplyAction:="*")>  _
        Function WS_SendEmailEmployee(ByVal ProcessId As String, ByVal VeriCode As String, ByVal ProcId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailEmployee", ReplyAction:="*")>  _
        Function BeginWS_SendEmailEmployee(ByVal ProcessId As String, ByVal VeriCode As String, ByVal ProcId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailEmployee(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' ProcessId plus one SplitString element. WS_SendEmailInvite, Assignment, Care, Billing,
        ''' ARBilling, Reminder and Handover use this same two-string shape, and the String reply is
        ''' their only feedback.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailKwitansi", ReplyAction:="*")>  _
        Function WS_SendEmailKwitansi(ByVal ProcessId As String, ByVal SplitString As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailKwitansi", ReplyAction:="*")>  _
        Function BeginWS_SendEmailKwitansi(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailKwitansi(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Eleven arguments. DblAmount is a Double, which XmlSerializer writes in invariant
        ''' round-trip form, so 1234.5 is sent as "1234.5" and NaN as "NaN". The recipients go in
        ''' EmailTo1 and EmailTo2, where the other mail calls use MailTo1 and MailTo2.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailCBReceipt", ReplyAction:="*")>  _
        Function WS_SendEmailCBReceipt(ByVal ProcessId As String, ByVal CoId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal PropertyName As String, ByVal TenantName As String, ByVal DblAmount As Double, ByVal EmailTo1 As String, ByVal EmailTo2 As String) As String
        
        ''' <summary>
        ''' Thirteen parameters: the eleven message values with DblAmount ninth, then callback and
        ''' asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailCBReceipt", ReplyAction:="*")>  _
        Function BeginWS_SendEmailCBReceipt(ByVal ProcessId As String, ByVal CoId As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal RefNo As String, ByVal PropertyName As String, ByVal TenantName As String, ByVal DblAmount As Double, ByVal EmailTo1 As String, ByVal EmailTo2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailCBReceipt(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Same ProcessId and SplitString shape, under its own Action.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailInvite", ReplyAction:="*")>  _
        Function WS_SendEmailInvite(ByVal ProcessId As String, ByVal SplitString As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailInvite", ReplyAction:="*")>  _
        Function BeginWS_SendEmailInvite(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailInvite(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CoId comes first and ProcessId second, the reverse of the mail calls that open with
        ''' ProcessId. Arguments passed by position must follow this order.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailInviteAssignmentEmployee", ReplyAction:="*")>  _
        Function WS_SendEmailInviteAssignmentEmployee(ByVal CoId As String, ByVal ProcessId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailInviteAssignmentEmployee", ReplyAction:="*")>  _
        Function BeginWS_SendEmailInviteAssignmentEmployee(ByVal CoId As String, ByVal ProcessId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailInviteAssignmentEmployee(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' ProcessId then SplitString, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailAssignment", ReplyAction:="*")>  _
        Function WS_SendEmailAssignment(ByVal ProcessId As String, ByVal SplitString As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailAssignment", ReplyAction:="*")>  _
        Function BeginWS_SendEmailAssignment(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailAssignment(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CoId, EmailId and TenantId, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_ResetPassword", ReplyAction:="*")>  _
        Function WS_ResetPassword(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_ResetPassword", ReplyAction:="*")>  _
        Function BeginWS_ResetPassword(ByVal CoId As String, ByVal EmailId As String, ByVal TenantId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_ResetPassword(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Only CoId and EmailId are sent, and the reply is a StatusHDDTO array, not the StatusDTO
        ''' type used elsewhere.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_ResetPasswordHD", ReplyAction:="*")>  _
        Function WS_ResetPasswordHD(ByVal CoId As String, ByVal EmailId As String) As StatusHDDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_ResetPasswordHD", ReplyAction:="*")>  _
        Function BeginWS_ResetPasswordHD(ByVal CoId As String, ByVal EmailId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Yields the StatusHDDTO array. Code written for StatusDTO replies cannot read it without
        ''' change.
        ''' </summary>
        Function EndWS_ResetPasswordHD(ByVal result As System.IAsyncResult) As StatusHDDTO()
        
        ''' <summary>
        ''' ProcessId and SplitString again, under its own Action.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailCare", ReplyAction:="*")>  _
        Function WS_SendEmailCare(ByVal ProcessId As String, ByVal SplitString As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailCare", ReplyAction:="*")>  _
        Function BeginWS_SendEmailCare(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailCare(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Same two-string shape, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailBilling", ReplyAction:="*")>  _
        Function WS_SendEmailBilling(ByVal ProcessId As String, ByVal SplitString As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailBilling", ReplyAction:="*")>  _
        Function BeginWS_SendEmailBilling(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailBilling(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Thirteen arguments. The first twelve are Strings, including InvoiceDate and Period,
        ''' which are sent as given. NAgreNo is the last one and an Integer, so it is always sent,
        ''' as 0 when unset.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailGenerateBilling", ReplyAction:="*")>  _
        Function WS_SendEmailGenerateBilling(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Descp2 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal InvoiceDate As String, ByVal Period As String, ByVal NAgreNo As Integer) As String
        
        ''' <summary>
        ''' Fifteen parameters, with NAgreNo as the last message value just before callback and
        ''' asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailGenerateBilling", ReplyAction:="*")>  _
        Function BeginWS_SendEmailGenerateBilling(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Descp2 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal InvoiceDate As String, ByVal Period As String, ByVal NAgreNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailGenerateBilling(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Ten strings ending with bccEmail, whose lowercase b is part of the element name, and
        ''' UserId. WS_SendEmailBuktiPotongSakti uses the identical list.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailBuktiPotong", ReplyAction:="*")>  _
        Function WS_SendEmailBuktiPotong(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailBuktiPotong", ReplyAction:="*")>  _
        Function BeginWS_SendEmailBuktiPotong(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailBuktiPotong(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Identical parameters to WS_SendEmailBuktiPotong. Only the Action differs.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailBuktiPotongSakti", ReplyAction:="*")>  _
        Function WS_SendEmailBuktiPotongSakti(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailBuktiPotongSakti", ReplyAction:="*")>  _
        Function BeginWS_SendEmailBuktiPotongSakti(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailBuktiPotongSakti(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Twelve strings. Amount and VaNo are inserted after TenantName, ahead of the Descp1 and
        ''' mail fields that WS_SendEmailBuktiPotong also has. Amount is text, so its formatting is
        ''' the caller's.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailSubmitBNI", ReplyAction:="*")>  _
        Function WS_SendEmailSubmitBNI(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Amount As String, ByVal VaNo As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailSubmitBNI", ReplyAction:="*")>  _
        Function BeginWS_SendEmailSubmitBNI(ByVal ProcessId As String, ByVal CoId As String, ByVal TenantName As String, ByVal Amount As String, ByVal VaNo As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal bccEmail As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailSubmitBNI(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Thirteen strings. Subject follows GenerateOn directly, with no description element, and
        ''' the list ends with DeptCd, TrTyp, StrTyp, Refno and FileName. Refno has the same
        ''' lowercase n as in WS_Payment.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailGenerateBillingAR", ReplyAction:="*")>  _
        Function WS_SendEmailGenerateBillingAR(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal FileName As String) As String
        
        ''' <summary>
        ''' Fifteen parameters: the thirteen strings with FileName last, then callback and
        ''' asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailGenerateBillingAR", ReplyAction:="*")>  _
        Function BeginWS_SendEmailGenerateBillingAR(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal DeptCd As String, ByVal TrTyp As String, ByVal StrTyp As String, ByVal Refno As String, ByVal FileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailGenerateBillingAR(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Nine strings: ProcessId, CoId, GenerateBy, GenerateOn, Descp1, Subject, MailFrom,
        ''' MailTo1 and MailTo2.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailCloseCharge", ReplyAction:="*")>  _
        Function WS_SendEmailCloseCharge(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailCloseCharge", ReplyAction:="*")>  _
        Function BeginWS_SendEmailCloseCharge(ByVal ProcessId As String, ByVal CoId As String, ByVal GenerateBy As String, ByVal GenerateOn As String, ByVal Descp1 As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailCloseCharge(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' ProcessId and SplitString, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailARBilling", ReplyAction:="*")>  _
        Function WS_SendEmailARBilling(ByVal ProcessId As String, ByVal SplitString As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailARBilling", ReplyAction:="*")>  _
        Function BeginWS_SendEmailARBilling(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailARBilling(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Same two-string shape, under its own Action.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailReminder", ReplyAction:="*")>  _
        Function WS_SendEmailReminder(ByVal ProcessId As String, ByVal SplitString As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailReminder", ReplyAction:="*")>  _
        Function BeginWS_SendEmailReminder(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailReminder(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CompanyId, TenantId, TenantName, EmailId and VeriCode. Unlike most mail calls here, it
        ''' sends no ProcessId.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailMember", ReplyAction:="*")>  _
        Function WS_SendEmailMember(ByVal CompanyId As String, ByVal TenantId As String, ByVal TenantName As String, ByVal EmailId As String, ByVal VeriCode As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailMember", ReplyAction:="*")>  _
        Function BeginWS_SendEmailMember(ByVal CompanyId As String, ByVal TenantId As String, ByVal TenantName As String, ByVal EmailId As String, ByVal VeriCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailMember(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' ProcessId and SplitString, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailHandover", ReplyAction:="*")>  _
        Function WS_SendEmailHandover(ByVal ProcessId As String, ByVal SplitString As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailHandover", ReplyAction:="*")>  _
        Function BeginWS_SendEmailHandover(ByVal ProcessId As String, ByVal SplitString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailHandover(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Nine strings with all-lowercase names such as coid and propid. XML names are
        ''' case-sensitive, so these go out as different elements from the CoId and PropertyId of
        ''' other calls. WS_GetAsset uses the same list. The reply is a LocationDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetLocation", ReplyAction:="*")>  _
        Function WS_GetLocation(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String) As LocationDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetLocation", ReplyAction:="*")>  _
        Function BeginWS_GetLocation(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetLocation(ByVal result As System.IAsyncResult) As LocationDTO()
        
        ''' <summary>
        ''' Same nine lowercase parameters as WS_GetLocation, answered with an AssetDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetAsset", ReplyAction:="*")>  _
        Function WS_GetAsset(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String) As AssetDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetAsset", ReplyAction:="*")>  _
        Function BeginWS_GetAsset(ByVal coid As String, ByVal asloccd As String, ByVal assetcd As String, ByVal propid As String, ByVal bldid As String, ByVal flrid As String, ByVal unitid As String, ByVal aunitid As String, ByVal mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetAsset(ByVal result As System.IAsyncResult) As AssetDTO()
        
        ''' <summary>
        ''' Rating is a Double placed between CallNo and RatDescp, and XmlSerializer writes it
        ''' culture-invariant, so 4.5 goes out as "4.5". The user element is UsrId, not UserId.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_RatingUpdate", ReplyAction:="*")>  _
        Function WS_RatingUpdate(ByVal CoId As String, ByVal CallNo As String, ByVal Rating As Double, ByVal RatDescp As String, ByVal UsrId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_RatingUpdate", ReplyAction:="*")>  _
        Function BeginWS_RatingUpdate(ByVal CoId As String, ByVal CallNo As String, ByVal Rating As Double, ByVal RatDescp As String, ByVal UsrId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_RatingUpdate(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CoId, CallNo and UsrId, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_CloseCare", ReplyAction:="*")>  _
        Function WS_CloseCare(ByVal CoId As String, ByVal CallNo As String, ByVal UsrId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_CloseCare", ReplyAction:="*")>  _
        Function BeginWS_CloseCare(ByVal CoId As String, ByVal CallNo As String, ByVal UsrId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_CloseCare(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' No arguments, like HelloWorld. The reply is a single String.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_GetVersionNo", ReplyAction:="*")>  _
        Function WS_GetVersionNo() As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_GetVersionNo", ReplyAction:="*")>  _
        Function BeginWS_GetVersionNo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_GetVersionNo(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Same eight parameters, with an Integer Badge, as WS_SendSingleMessage, under a separate
        ''' Action.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendMultipleNotification", ReplyAction:="*")>  _
        Function WS_SendMultipleNotification(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendMultipleNotification", ReplyAction:="*")>  _
        Function BeginWS_SendMultipleNotification(ByVal CoId As String, ByVal Title As String, ByVal Alert As String, ByVal Email As String, ByVal Vibrate As String, ByVal Badge As Integer, ByVal Tag As String, ByVal KeyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendMultipleNotification(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Six strings: CoId, CustId, SendId, SendBy, SmsTo and Text. The reply is a String.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendSMS", ReplyAction:="*")>  _
        Function WS_SendSMS(ByVal CoId As String, ByVal CustId As String, ByVal SendId As String, ByVal SendBy As String, ByVal SmsTo As String, ByVal Text As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendSMS", ReplyAction:="*")>  _
        Function BeginWS_SendSMS(ByVal CoId As String, ByVal CustId As String, ByVal SendId As String, ByVal SendBy As String, ByVal SmsTo As String, ByVal Text As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendSMS(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CompanyId alone, answered with a KeyDTO array.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_PGKey", ReplyAction:="*")>  _
        Function WS_PGKey(ByVal CompanyId As String) As KeyDTO()
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_PGKey", ReplyAction:="*")>  _
        Function BeginWS_PGKey(ByVal CompanyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_PGKey(ByVal result As System.IAsyncResult) As KeyDTO()
        
        ''' <summary>
        ''' Eleven arguments. Amount here is a Double and is sent culture-invariant, while
        ''' WS_Payment and WS_Pay take Amount as caller-formatted text. The same value may therefore
        ''' need different preparation depending on the call.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_VACreate", ReplyAction:="*")>  _
        Function WS_VACreate(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal Nama As String, ByVal Amount As Double, ByVal Keterangan As String, ByVal ExpiredDate As String, ByVal UserId As String) As String
        
        ''' <summary>
        ''' Thirteen parameters: the eleven message values with Amount eighth, then callback and
        ''' asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_VACreate", ReplyAction:="*")>  _
        Function BeginWS_VACreate(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal Nama As String, ByVal Amount As Double, ByVal Keterangan As String, ByVal ExpiredDate As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_VACreate(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Seven strings. The first six repeat WS_VACreate's leading six in the same order,
        ''' followed by UserId.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_VADelete", ReplyAction:="*")>  _
        Function WS_VADelete(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal UserId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_VADelete", ReplyAction:="*")>  _
        Function BeginWS_VADelete(ByVal CoId As String, ByVal CustId As String, ByVal RequestId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal CustCode As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_VADelete(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Eight strings ending with ClientId, ClientSecret and StrUsrId. StartDate and EndDate are
        ''' plain text.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_VAReport", ReplyAction:="*")>  _
        Function WS_VAReport(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal EndDate As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_VAReport", ReplyAction:="*")>  _
        Function BeginWS_VAReport(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal EndDate As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_VAReport(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Ten strings. StartTime is inserted right after StartDate and EndTime right after
        ''' EndDate, so positional calls copied from WS_VAReport shift every later argument.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_VAReportTime", ReplyAction:="*")>  _
        Function WS_VAReportTime(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal StartTime As String, ByVal EndDate As String, ByVal EndTime As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_VAReportTime", ReplyAction:="*")>  _
        Function BeginWS_VAReportTime(ByVal CoId As String, ByVal InstitutionCode As String, ByVal BrivaNo As String, ByVal StartDate As String, ByVal StartTime As String, ByVal EndDate As String, ByVal EndTime As String, ByVal ClientId As String, ByVal ClientSecret As String, ByVal StrUsrId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_VAReportTime(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Eight strings whose names end in an uppercase ID, such as TenantID and UserID. These are
        ''' distinct elements from the TenantId and UserId used elsewhere.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_BNIVASubmit", ReplyAction:="*")>  _
        Function WS_BNIVASubmit(ByVal CoId As String, ByVal LoginID As String, ByVal CustomerID As String, ByVal CustomerName As String, ByVal TenantID As String, ByVal TenantName As String, ByVal TrGrpID As String, ByVal UserID As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_BNIVASubmit", ReplyAction:="*")>  _
        Function BeginWS_BNIVASubmit(ByVal CoId As String, ByVal LoginID As String, ByVal CustomerID As String, ByVal CustomerName As String, ByVal TenantID As String, ByVal TenantName As String, ByVal TrGrpID As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_BNIVASubmit(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Seven strings in the order TenantID, CustomerID, LoginID. This differs from
        ''' WS_BNIVASubmit, which sends LoginID before CustomerID and TenantID, so argument lists
        ''' cannot be copied between the two.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_BNIVACancel", ReplyAction:="*")>  _
        Function WS_BNIVACancel(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal UserID As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_BNIVACancel", ReplyAction:="*")>  _
        Function BeginWS_BNIVACancel(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_BNIVACancel(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' CoId, TenantID, LoginID and UserID, with a String reply.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_BNIVAWaitList", ReplyAction:="*")>  _
        Function WS_BNIVAWaitList(ByVal CoId As String, ByVal TenantID As String, ByVal LoginID As String, ByVal UserID As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_BNIVAWaitList", ReplyAction:="*")>  _
        Function BeginWS_BNIVAWaitList(ByVal CoId As String, ByVal TenantID As String, ByVal LoginID As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_BNIVAWaitList(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Nine strings. The first six match WS_BNIVACancel in order, followed by Viracno,
        ''' TenantName and UserID.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_BNIVAPenaltySubmit", ReplyAction:="*")>  _
        Function WS_BNIVAPenaltySubmit(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal Viracno As String, ByVal TenantName As String, ByVal UserID As String) As String
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_BNIVAPenaltySubmit", ReplyAction:="*")>  _
        Function BeginWS_BNIVAPenaltySubmit(ByVal CoId As String, ByVal TenantID As String, ByVal CustomerID As String, ByVal LoginID As String, ByVal PaymentRefNo As String, ByVal TrGrpID As String, ByVal Viracno As String, ByVal TenantName As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_BNIVAPenaltySubmit(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Eighteen strings. The first sixteen match WS_SendEmailEBilling name for name, and
        ''' FileName and Details are appended. TotalAmt is text, so its formatting is the caller's.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailEBillingBNI", ReplyAction:="*")>  _
        Function WS_SendEmailEBillingBNI(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal FileName As String, ByVal Details As String) As String
        
        ''' <summary>
        ''' Twenty parameters: the eighteen strings ending with FileName and Details, then callback
        ''' and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailEBillingBNI", ReplyAction:="*")>  _
        Function BeginWS_SendEmailEBillingBNI(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal FileName As String, ByVal Details As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndWS_SendEmailEBillingBNI(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' Sixteen strings, identical to the first sixteen of WS_SendEmailEBillingBNI and in the
        ''' same order, so the two calls can be filled from one shared set of values.
        ''' </summary>
        <System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true),  _
         System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/WS_SendEmailEBilling", ReplyAction:="*")>  _
        Function WS_SendEmailEBilling(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String) As String
        
        ''' <summary>
        ''' Eighteen parameters: the sixteen message strings ending with UserId, then callback and
        ''' asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/WS_SendEmailEBilling", ReplyAction:="*")>  _
        Function BeginWS_SendEmailEBilling(ByVal ProcessId As String, ByVal CoId As String, ByVal TrGrpId As String, ByVal TenantId As String, ByVal Viracno As String, ByVal TenantName As String, ByVal TotalAmt As String, ByVal UnitSeries As String, ByVal SayId As String, ByVal SayEn As String, ByVal Period As String, ByVal Subject As String, ByVal MailFrom As String, ByVal MailTo1 As String, ByVal MailTo2 As String, ByVal UserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Yields the String reply for the matching BeginWS_SendEmailEBilling call, or rethrows its
        ''' failure.
        ''' </summary>
        Function EndWS_SendEmailEBilling(ByVal result As System.IAsyncResult) As String
        
    End Interface
    
End Namespace
