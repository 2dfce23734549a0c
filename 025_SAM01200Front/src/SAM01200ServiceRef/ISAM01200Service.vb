Namespace SAM01200ServiceRef
    
    ''' <summary>
    ''' Generated contract: updating the service reference rewrites this file, so hand edits here
    ''' are lost. ConfigurationName must match the contract attribute of the client endpoint in the
    ''' configuration file, or the proxy cannot find its endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01200ServiceRef.ISAM01200Service")>  _
    Public Interface ISAM01200Service
        
        ''' <summary>
        ''' The record operations use the R_IServicebaseOf_SAM01200UserDTO action prefix, while the
        ''' lookups use ISAM01200Service. The service dispatches by Action, so both prefixes must
        ''' stay exactly as the service publishes them. The fault action is split across two lines
        ''' only for length; the joined string ends in "...R_ServiceExceptionsFault".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_GetRecordR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM01200UserDTO) As SAM01200UserDTO
        
        ''' <summary>
        ''' This Begin/End pair shares the Action of the synchronous method, so WCF treats all three
        ''' as one operation. The callback and asyncState parameters must stay last.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM01200UserDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End methods carry no attribute and pair with their Begin method by name. Faults returned
        ''' by the service are raised when this is called, not by Begin.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM01200UserDTO
        
        ''' <summary>
        ''' One Save operation serves every write mode: the record travels with an
        ''' R_Common.eCRUDMode value, so which kind of write the service performs depends on the
        ''' enum, not on the method. The enum is serialized by member name, so the client and
        ''' service copies of eCRUDMode must keep the same members. The fault action is split at a
        ''' different point than in GetRecord, but the joined string follows the same
        ''' "...R_ServiceExceptionsFault" form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_SaveR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM01200UserDTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM01200UserDTO
        
        ''' <summary>
        ''' WCF matches this Begin method to Svc_R_Save through the shared Action and expects the
        ''' same leading parameters, here entity then mode. If they differ in type or order, loading
        ''' the contract fails with an InvalidOperationException before any call is sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM01200UserDTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The result must be the IAsyncResult that BeginSvc_R_Save returned on the same proxy. The
        ''' returned SAM01200UserDTO is the reply body, the same object the synchronous Save would
        ''' have returned.
        ''' </summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM01200UserDTO
        
        ''' <summary>
        ''' Although this is a Sub, the operation is not marked IsOneWay, so it stays request-reply.
        ''' A synchronous caller blocks until the reply arrives, and a service-side
        ''' R_ServiceExceptions arrives as a FaultException(Of R_ServiceExceptions) instead of being
        ''' lost.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_DeleteR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM01200UserDTO)
        
        ''' <summary>
        ''' The async delete still returns an IAsyncResult. The matching End method is a Sub, and
        ''' calling it is what surfaces a delete fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM01200UserDTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM01200UserDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This End method has nothing to return, but it must still be called with the Begin result
        ''' to complete the exchange.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The lookups start here under the ISAM01200Service action prefix. This one takes no
        ''' arguments, so the request carries only its action. The reply is deserialized into a
        ''' List(Of cmbDTO) on the client side; cmbDTO must stay data-contract compatible with the
        ''' service's type, or the items fail to deserialize.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/getCmbCompany", ReplyAction:="http://tempuri.org/ISAM01200Service/getCmbCompanyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/getCmbCompanyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbCompany() As System.Collections.Generic.List(Of cmbDTO)
        
        ''' <summary>
        ''' The lowercase "get" after "Begin" is deliberate. Pairing uses Begin plus the exact
        ''' operation name, so capitalising it would break the match with getCmbCompany.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/getCmbCompany", ReplyAction:="http://tempuri.org/ISAM01200Service/getCmbCompanyResponse")>  _
        Function BegingetCmbCompany(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This yields the same list the synchronous getCmbCompany would return. Calling it on a
        ''' result from a different Begin method fails.
        ''' </summary>
        Function EndgetCmbCompany(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of cmbDTO)
        
        ''' <summary>
        ''' Parameter names become the element names in the request body, so pcCompId is what the
        ''' service reads. Renaming the parameter here alone changes the message while still
        ''' compiling.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/getCmbMenu", ReplyAction:="http://tempuri.org/ISAM01200Service/getCmbMenuResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/getCmbMenuR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbMenu(ByVal pcCompId As String) As System.Collections.Generic.List(Of cmbDTO)
        
        ''' <summary>
        ''' The company id sits before callback and asyncState, mirroring getCmbMenu's signature.
        ''' That match is what lets WCF merge the two into one operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/getCmbMenu", ReplyAction:="http://tempuri.org/ISAM01200Service/getCmbMenuResponse")>  _
        Function BegingetCmbMenu(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This returns the cmbDTO list for the company id given to BegingetCmbMenu. The id is not
        ''' available here except through asyncState if the caller passed it.
        ''' </summary>
        Function EndgetCmbMenu(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of cmbDTO)
        
        ''' <summary>
        ''' This differs from getCmbCompany only by taking a user id, and it has its own Action. The
        ''' two are separate operations on the service even though they return the same item type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/getCmbCompanyCopy", ReplyAction:="http://tempuri.org/ISAM01200Service/getCmbCompanyCopyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/getCmbCompanyCopyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbCompanyCopy(ByVal pcUserId As String) As System.Collections.Generic.List(Of cmbDTO)
        
        ''' <summary>
        ''' The user id is the only operation argument, and the callback fires on completion of this
        ''' exchange alone.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/getCmbCompanyCopy", ReplyAction:="http://tempuri.org/ISAM01200Service/getCmbCompanyCopyResponse")>  _
        Function BegingetCmbCompanyCopy(ByVal pcUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This completes getCmbCompanyCopy and yields its cmbDTO list, raising any declared fault
        ''' here.
        ''' </summary>
        Function EndgetCmbCompanyCopy(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of cmbDTO)
        
        ''' <summary>
        ''' Both arguments are strings, so swapping them still compiles but sends each value under
        ''' the other's element name. Keep the order company id, then user id.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/getCmbMenuCopy", ReplyAction:="http://tempuri.org/ISAM01200Service/getCmbMenuCopyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/getCmbMenuCopyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getCmbMenuCopy(ByVal pcCompId As String, ByVal pcUserId As String) As System.Collections.Generic.List(Of cmbDTO)
        
        ''' <summary>
        ''' This repeats the company-then-user order of getCmbMenuCopy ahead of the two async
        ''' parameters. Reordering either signature alone breaks the operation match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/getCmbMenuCopy", ReplyAction:="http://tempuri.org/ISAM01200Service/getCmbMenuCopyResponse")>  _
        Function BegingetCmbMenuCopy(ByVal pcCompId As String, ByVal pcUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This completes getCmbMenuCopy and returns its list.
        ''' </summary>
        Function EndgetCmbMenuCopy(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of cmbDTO)
        
        ''' <summary>
        ''' The whole user DTO is sent as the argument and a single String comes back. Which DTO
        ''' fields the service reads is decided on the service side, not by this contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/resetPass", ReplyAction:="http://tempuri.org/ISAM01200Service/resetPassResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/resetPassR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function resetPass(ByVal poParam As SAM01200UserDTO) As String
        
        ''' <summary>
        ''' The async form takes the same single DTO argument. Its string result is only reachable
        ''' through EndresetPass.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/resetPass", ReplyAction:="http://tempuri.org/ISAM01200Service/resetPassResponse")>  _
        Function BeginresetPass(ByVal poParam As SAM01200UserDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This returns the resetPass string, or raises the operation's fault if the service
        ''' reported one.
        ''' </summary>
        Function EndresetPass(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' SliceFiles and SaveImage have identical parameter lists, updater string plus SliceDTO,
        ''' and differ only by Action. Calling the wrong one compiles and reaches a different
        ''' service operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/SliceFiles", ReplyAction:="http://tempuri.org/ISAM01200Service/SliceFilesResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/SliceFilesR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub SliceFiles(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO)
        
        ''' <summary>
        ''' This sends the same updater and SliceDTO as the synchronous form, which keeps the
        ''' shared-Action pairing valid.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/SliceFiles", ReplyAction:="http://tempuri.org/ISAM01200Service/SliceFilesResponse")>  _
        Function BeginSliceFiles(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Like the other Sub operations, this returns nothing but must be called to finish the
        ''' request-reply exchange.
        ''' </summary>
        Sub EndSliceFiles(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The signature is the same as SliceFiles. Only the Action "SaveImage" routes the call
        ''' here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/SaveImage", ReplyAction:="http://tempuri.org/ISAM01200Service/SaveImageResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/SaveImageR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub SaveImage(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO)
        
        ''' <summary>
        ''' The argument order is updater then SliceDTO, matching SaveImage.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/SaveImage", ReplyAction:="http://tempuri.org/ISAM01200Service/SaveImageResponse")>  _
        Function BeginSaveImage(ByVal pcUpdateBy As String, ByVal poSlice As SliceDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Calling this ends the SaveImage exchange and surfaces its fault, if any.
        ''' </summary>
        Sub EndSaveImage(ByVal result As System.IAsyncResult)
        
        ''' <summary>
        ''' The reply is a list of the same SliceDTO type that SliceFiles and SaveImage send. That
        ''' shared DTO must stay compatible with the service for both directions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/GetImage", ReplyAction:="http://tempuri.org/ISAM01200Service/GetImageResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/GetImageR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetImage(ByVal pcUserId As String) As System.Collections.Generic.List(Of SliceDTO)
        
        ''' <summary>
        ''' This takes only the user id, mirroring GetImage.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/GetImage", ReplyAction:="http://tempuri.org/ISAM01200Service/GetImageResponse")>  _
        Function BeginGetImage(ByVal pcUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This returns the SliceDTO list produced for the user id passed to BeginGetImage.
        ''' </summary>
        Function EndGetImage(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of SliceDTO)
        
        ''' <summary>
        ''' The single company id goes out and one String comes back. How that string is formatted
        ''' is up to the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/getSMTP", ReplyAction:="http://tempuri.org/ISAM01200Service/getSMTPResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/getSMTPR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getSMTP(ByVal pcCompId As String) As String
        
        ''' <summary>
        ''' The company id precedes the async parameters, as in getSMTP.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/getSMTP", ReplyAction:="http://tempuri.org/ISAM01200Service/getSMTPResponse")>  _
        Function BegingetSMTP(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This yields getSMTP's string result.
        ''' </summary>
        Function EndgetSMTP(ByVal result As System.IAsyncResult) As String
        
        ''' <summary>
        ''' piLicenseNumber is an Integer, a value type, so it is always serialized and cannot be
        ''' Nothing. The two string ids can be. Their order, company then user, follows the message
        ''' element order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/CheckAssignCompany", ReplyAction:="http://tempuri.org/ISAM01200Service/CheckAssignCompanyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/CheckAssignCompanyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function CheckAssignCompany(ByVal pcCompId As String, ByVal pcUserId As String, ByVal piLicenseNumber As Integer) As Boolean
        
        ''' <summary>
        ''' This mirrors CheckAssignCompany's three arguments in the same order, followed by
        ''' callback and asyncState.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/CheckAssignCompany", ReplyAction:="http://tempuri.org/ISAM01200Service/CheckAssignCompanyResponse")>  _
        Function BeginCheckAssignCompany(ByVal pcCompId As String, ByVal pcUserId As String, ByVal piLicenseNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The Boolean is the service's answer. If the call faults, this raises instead of
        ''' returning a value.
        ''' </summary>
        Function EndCheckAssignCompany(ByVal result As System.IAsyncResult) As Boolean
        
        ''' <summary>
        ''' Only a company id is sent and an Integer comes back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01200Service/GetUserCompanyCount", ReplyAction:="http://tempuri.org/ISAM01200Service/GetUserCompanyCountResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01200Service/GetUserCompanyCountR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetUserCompanyCount(ByVal pcCompId As String) As Integer
        
        ''' <summary>
        ''' This is the async form of GetUserCompanyCount, with the company id first.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01200Service/GetUserCompanyCount", ReplyAction:="http://tempuri.org/ISAM01200Service/GetUserCompanyCountResponse")>  _
        Function BeginGetUserCompanyCount(ByVal pcCompId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' This returns the Integer count from the reply, or raises the declared
        ''' R_ServiceExceptions fault.
        ''' </summary>
        Function EndGetUserCompanyCount(ByVal result As System.IAsyncResult) As Integer
    End Interface
    
End Namespace
