' Declares a WCF service contract for two operations that take no arguments and return a raw
' Message, each offered both as a direct call and as an async Begin/End pair. Faults are declared
' as R_ServiceExceptions for the direct calls.
Namespace GSM00200StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM00200StreamingServiceRef.ISAM02100StreamingService")>  _
    Public Interface ISAM02100StreamingService
        
        ''' <summary>
        ''' Returning an untyped Message lets the caller read the reply body itself, for example as
        ''' a stream, instead of having it deserialized.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTemplateList", ReplyAction:="getTemplateList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02100StreamingService/getTemplateListR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTemplateList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Shares the Action "getTemplateList" with the direct call, so both map to one wire
        ''' operation; End must receive the IAsyncResult returned by Begin.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTemplateList", ReplyAction:="getTemplateList")>  _
        Function BegingetTemplateList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetTemplateList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(Action:="getViewTemplate", ReplyAction:="getViewTemplate"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02100StreamingService/getViewTemplateR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getViewTemplate() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same pairing rule as getTemplateList: call Begin, then End with its IAsyncResult to
        ''' obtain the Message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getViewTemplate", ReplyAction:="getViewTemplate")>  _
        Function BegingetViewTemplate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetViewTemplate(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
End Namespace
