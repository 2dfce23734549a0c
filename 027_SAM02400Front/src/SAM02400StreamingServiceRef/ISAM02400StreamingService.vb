Option Strict On
Option Explicit On

Namespace SAM02400StreamingServiceRef
    
    ''' <summary>
    ''' Client-side WCF contract for one operation, GetTypeList, offered both as a blocking call and
    ''' as a Begin/End asynchronous pair. The reply is a raw Message, so callers must read and
    ''' deserialize its body themselves, and server faults arrive as R_ServiceExceptions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM02400StreamingServiceRef.ISAM02400StreamingService")>  _
    Public Interface ISAM02400StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are bare names, not URIs; they must match the server exactly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetTypeList", ReplyAction:="GetTypeList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02400StreamingService/GetTypeListR_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetTypeList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Starts the call and returns at once; WCF pairs it with EndGetTypeList through the
        ''' Begin/End naming.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetTypeList", ReplyAction:="GetTypeList")>  _
        Function BeginGetTypeList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginGetTypeList, waits for the reply and returns it as a
        ''' Message whose body can be read only once.
        ''' </summary>
        Function EndGetTypeList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
End Namespace
