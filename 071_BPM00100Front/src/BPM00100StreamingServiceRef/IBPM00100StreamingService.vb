' Declares the client contract for the BPM00100 streaming service. Its operations take no
' parameters and return a raw WCF Message, which the caller must read and turn into data itself.
' There are six operations, covering property lists, users, languages and an activity validity
' check. Each comes as a blocking call plus a Begin/End pair that shares its Action, so the two
' forms are the same operation on the wire. An End call must receive the IAsyncResult from its own
' Begin.
Option Strict On
Option Explicit On


Namespace BPM00100StreamingServiceRef
    
    ''' <summary>
    ''' ConfigurationName ties this contract to its endpoint entry in the application configuration,
    ''' separate from the non-streaming contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00100StreamingServiceRef.IBPM00100StreamingService")>  _
    Public Interface IBPM00100StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction here are the bare operation name, and they are identical. The
        ''' request and reply are told apart only by direction, and the server must use the same
        ''' string for dispatch.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GET_PROPERTY_LIST", ReplyAction:="GET_PROPERTY_LIST"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00100StreamingService/GET_PROPERTY_LISTR_ServiceExceptionsFa" & _
            "ult", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GET_PROPERTY_LIST() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The Begin form has no data parameters, only the callback and the state object. The
        ''' callback receives the IAsyncResult that EndGET_PROPERTY_LIST needs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GET_PROPERTY_LIST", ReplyAction:="GET_PROPERTY_LIST")>  _
        Function BeginGET_PROPERTY_LIST(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' A fault declared on the blocking form is rethrown here when the asynchronous call is
        ''' completed.
        ''' </summary>
        Function EndGET_PROPERTY_LIST(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="GetList_BPM_PROPERTY_USER", ReplyAction:="GetList_BPM_PROPERTY_USER"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00100StreamingService/GetList_BPM_PROPERTY_USERR_ServiceEx" & _
            "ceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetList_BPM_PROPERTY_USER() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetList_BPM_PROPERTY_USER", ReplyAction:="GetList_BPM_PROPERTY_USER")>  _
        Function BeginGetList_BPM_PROPERTY_USER(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetList_BPM_PROPERTY_USER(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Like the other operations in this contract, it sends no arguments in its signature. The
        ''' returned Message body is the only result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbUser", ReplyAction:="GetCmbUser"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00100StreamingService/GetCmbUserR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbUser() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbUser", ReplyAction:="GetCmbUser")>  _
        Function BeginGetCmbUser(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCmbUser(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbLanguage", ReplyAction:="GetCmbLanguage"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00100StreamingService/GetCmbLanguageR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbLanguage() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbLanguage", ReplyAction:="GetCmbLanguage")>  _
        Function BeginGetCmbLanguage(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCmbLanguage(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The fault Action is namespace-qualified, unlike the bare request Action. A server that
        ''' sends R_ServiceExceptions must use this exact string for the client to map it to the
        ''' typed fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="Check_RSP_ACTIVITY_VALIDITY", ReplyAction:="Check_RSP_ACTIVITY_VALIDITY"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00100StreamingService/Check_RSP_ACTIVITY_VALIDITYR_Servic" & _
            "eExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Check_RSP_ACTIVITY_VALIDITY() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="Check_RSP_ACTIVITY_VALIDITY", ReplyAction:="Check_RSP_ACTIVITY_VALIDITY")>  _
        Function BeginCheck_RSP_ACTIVITY_VALIDITY(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndCheck_RSP_ACTIVITY_VALIDITY(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as the other list operations; the caller decides how to read the returned
        ''' Message body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetAllUserforLinQ", ReplyAction:="GetAllUserforLinQ"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00100StreamingService/GetAllUserforLinQR_ServiceException" & _
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetAllUserforLinQ() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetAllUserforLinQ", ReplyAction:="GetAllUserforLinQ")>  _
        Function BeginGetAllUserforLinQ(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetAllUserforLinQ(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
End Namespace
