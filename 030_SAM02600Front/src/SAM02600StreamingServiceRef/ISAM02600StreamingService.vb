' Declares a WCF streaming contract with one operation, GetData, which takes no arguments and
' returns a raw Message instead of a typed DTO. It comes in a blocking form and a Begin/End form
' that share the same Action.
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports R_Common
Imports System

Namespace SAM02600StreamingServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM02600StreamingServiceRef.ISAM02600StreamingService")>  _
    Public Interface ISAM02600StreamingService
        
        ''' <summary>
        ''' The bare "GetData" string is used as both Action and ReplyAction. The returned Message
        ''' body can be read only once, so the caller must copy it if it needs the body twice.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetData", ReplyAction:="GetData"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02600StreamingService/GetDataR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetData() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetData", ReplyAction:="GetData")>  _
        Function BeginGetData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetData(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
    End Interface
    
End Namespace
