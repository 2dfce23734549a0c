' Declares the client contract for a streaming service with two parameterless operations, each
' returning a raw WCF Message instead of a typed DTO, so the caller reads the body itself. As with
' the record service, each operation has a blocking form and a Begin/End pair with identical
' actions. Here the action is the bare operation name, and the reply action repeats it.
Option Strict On
Option Explicit On


Namespace SAM02300StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM02300StreamingServiceRef.ISAM02300StreamingService")>  _
    Public Interface ISAM02300StreamingService
        
        ''' <summary>
        ''' A raw Message has no data contract, so the caller must read the body and any headers
        ''' directly; a message body can be read only once.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetReportList", ReplyAction:="GetReportList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02300StreamingService/GetReportListR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetReportList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Call EndGetReportList with the returned IAsyncResult to get the reply message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetReportList", ReplyAction:="GetReportList")>  _
        Function BeginGetReportList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetReportList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Has the same shape as GetReportList: no parameters and a raw Message whose body the
        ''' caller must consume.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetByteFile", ReplyAction:="GetByteFile"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02300StreamingService/GetByteFileR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetByteFile() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetByteFile", ReplyAction:="GetByteFile")>  _
        Function BeginGetByteFile(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetByteFile(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
End Namespace
