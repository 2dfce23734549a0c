' Declares the client-side WCF contract for five read operations that return raw
' System.ServiceModel.Channels.Message objects instead of typed DTOs, so the caller must read and
' deserialize each message body itself. No operation takes an argument in its signature. Each is
' offered as a blocking call and as a Begin/End pair with identical Action and ReplyAction, which
' lets WCF treat both forms as one operation. Only the blocking forms carry the
' R_ServiceExceptions fault contract.
Option Strict On
Option Explicit On


Namespace BPM00500StreamingServiceRef
    
    ''' <summary>
    ''' ConfigurationName is the key the client endpoint configuration looks up, so it must match
    ''' the contract name used there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPM00500StreamingServiceRef.IBPM00500StreamingService")>  _
    Public Interface IBPM00500StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction are both the bare operation name rather than a namespaced URI, so
        ''' the service must dispatch on exactly this string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetActivityApprovalList", ReplyAction:="GetActivityApprovalList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00500StreamingService/GetActivityApprovalListR_ServiceExcep"& _ 
            "tionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetActivityApprovalList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Repeats the Action and ReplyAction of GetActivityApprovalList; the two forms must keep
        ''' them equal.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetActivityApprovalList", ReplyAction:="GetActivityApprovalList")>  _
        Function BeginGetActivityApprovalList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The returned Message can be read only once, so copy it with CreateBufferedCopy if its
        ''' body is needed again.
        ''' </summary>
        Function EndGetActivityApprovalList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as GetActivityApprovalList: no input, a Message out, and the fault contract
        ''' declared on the blocking form only.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbApprovalList", ReplyAction:="GetCmbApprovalList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00500StreamingService/GetCmbApprovalListR_ServiceExcepti"& _ 
            "onsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbApprovalList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin form of GetCmbApprovalList, sharing its Action strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbApprovalList", ReplyAction:="GetCmbApprovalList")>  _
        Function BeginGetCmbApprovalList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Pass the IAsyncResult from BeginGetCmbApprovalList; a service fault is raised here
        ''' rather than in Begin.
        ''' </summary>
        Function EndGetCmbApprovalList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Returns a Message whose body the caller deserializes; failures come back as an
        ''' R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbUserList", ReplyAction:="GetCmbUserList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00500StreamingService/GetCmbUserListR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbUserList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Must be completed by EndGetCmbUserList with the IAsyncResult it returns.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbUserList", ReplyAction:="GetCmbUserList")>  _
        Function BeginGetCmbUserList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetCmbUserList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Another parameterless read returning a Message, dispatched on its bare operation name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetActivityApprovalUserList", ReplyAction:="GetActivityApprovalUserList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00500StreamingService/GetActivityApprovalUserListR_Ser"& _ 
            "viceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetActivityApprovalUserList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin form whose Action and ReplyAction match GetActivityApprovalUserList.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetActivityApprovalUserList", ReplyAction:="GetActivityApprovalUserList")>  _
        Function BeginGetActivityApprovalUserList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndGetActivityApprovalUserList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Returns the result as a raw Message, with R_ServiceExceptions declared as its fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetMultipleAssignmentList", ReplyAction:="GetMultipleAssignmentList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPM00500StreamingService/GetMultipleAssignmentListR_Servi"& _ 
            "ceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetMultipleAssignmentList() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Begin form sharing the Action strings of GetMultipleAssignmentList.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetMultipleAssignmentList", ReplyAction:="GetMultipleAssignmentList")>  _
        Function BeginGetMultipleAssignmentList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Call once with the IAsyncResult from BeginGetMultipleAssignmentList, and read the
        ''' returned Message only once.
        ''' </summary>
        Function EndGetMultipleAssignmentList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
    
End Namespace
