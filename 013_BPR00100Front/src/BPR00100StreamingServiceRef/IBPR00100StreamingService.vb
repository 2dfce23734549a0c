' Declares the client-side WCF contract for the BPR00100 streaming service, which supplies combo
' lists, report data and lookup lists. Each operation takes no arguments and returns a raw
' System.ServiceModel.Channels.Message, so the caller must read and deserialize the body itself.
' As in the record contract, each operation has a blocking form and a Begin/End pair sharing its
' Action. A Begin call is finished by passing its IAsyncResult to the matching End method. Each
' blocking form declares R_ServiceExceptions as its fault.
Option Strict On
Option Explicit On


Namespace BPR00100StreamingServiceRef
    
    ''' <summary>
    ''' ConfigurationName is what a client endpoint must name in configuration. A name separate from
    ''' the record contract's lets the streaming endpoint be configured apart from it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPR00100StreamingServiceRef.IBPR00100StreamingService")>  _
    Public Interface IBPR00100StreamingService
        
        ''' <summary>
        ''' Action and ReplyAction here are a bare operation name, not a URI, and the same string
        ''' serves request and reply; the server must use exactly this value to match the message.
        ''' The fault Action keeps the full contract-qualified form, and its "Faul" &amp; "t" halves
        ''' join into one constant.
        ''' </summary>
        <System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/GetCmbPropertyR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
         System.ServiceModel.OperationContractAttribute(Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>  _
        Function GetCmbProperty() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Starts the GetCmbProperty exchange without blocking; the callback fires when the reply
        ''' is ready, and asyncState rides on the IAsyncResult.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbProperty", ReplyAction:="GetCmbProperty")>  _
        Function BeginGetCmbProperty(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the reply Message. A Message body can be read only once, so data needed twice
        ''' must first be buffered, e.g. with CreateBufferedCopy.
        ''' </summary>
        Function EndGetCmbProperty(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same shape as GetCmbProperty: no request data passes through the signature, and the
        ''' reply comes back as an unparsed Message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbEFormType", ReplyAction:="GetCmbEFormType"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/GetCmbEFormTypeR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbEFormType() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Shares the GetCmbEFormType Action, so the server sees it as the same operation as the
        ''' blocking call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbEFormType", ReplyAction:="GetCmbEFormType")>  _
        Function BeginGetCmbEFormType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Blocks until completion if needed, and throws any fault raised by the exchange.
        ''' </summary>
        Function EndGetCmbEFormType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Bare Action name again; the fault Action's split "...ExceptionsF" &amp; "ault" joins
        ''' into one string ending in Fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="GetCmbUnitType", ReplyAction:="GetCmbUnitType"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/GetCmbUnitTypeR_ServiceExceptionsF"& _ 
            "ault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function GetCmbUnitType() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetCmbUnitType", ReplyAction:="GetCmbUnitType")>  _
        Function BeginGetCmbUnitType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' The returned Message still has to be read and deserialized by the caller.
        ''' </summary>
        Function EndGetCmbUnitType(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' getReport, getSubReport and getSubReport2 each return their data as a separate Message,
        ''' so collecting all three takes three round trips.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getReport", ReplyAction:="getReport"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/getReportR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getReport() As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Asynchronous form of getReport; the IAsyncResult it returns is the only handle
        ''' EndgetReport accepts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getReport", ReplyAction:="getReport")>  _
        Function BegingetReport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetReport(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Same contract shape as getReport under its own Action name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getSubReport", ReplyAction:="getSubReport"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/getSubReportR_ServiceExceptions"& _ 
            "Fault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getSubReport() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getSubReport", ReplyAction:="getSubReport")>  _
        Function BegingetSubReport(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes getSubReport and hands back the raw reply Message.
        ''' </summary>
        Function EndgetSubReport(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The Action "getSubReport2" is distinct from "getSubReport"; since dispatch matches the
        ''' whole string, the two never collide.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getSubReport2", ReplyAction:="getSubReport2"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/getSubReport2R_ServiceException"& _ 
            "sFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getSubReport2() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getSubReport2", ReplyAction:="getSubReport2")>  _
        Function BegingetSubReport2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes getSubReport2; the reply body can be consumed once only.
        ''' </summary>
        Function EndgetSubReport2(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' The lookup-list operations follow the same pattern: no arguments, raw Message reply,
        ''' typed R_ServiceExceptions fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="geteFormLookupList", ReplyAction:="geteFormLookupList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/geteFormLookupListR_ServiceExce"& _ 
            "ptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function geteFormLookupList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="geteFormLookupList", ReplyAction:="geteFormLookupList")>  _
        Function BegingeteFormLookupList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns the lookup list as a Message the caller must deserialize.
        ''' </summary>
        Function EndgeteFormLookupList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Unit lookup list; the split fault Action constants join into one string ending in Fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getUnitLookupList", ReplyAction:="getUnitLookupList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/getUnitLookupListR_ServiceExcepti"& _ 
            "onsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getUnitLookupList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getUnitLookupList", ReplyAction:="getUnitLookupList")>  _
        Function BegingetUnitLookupList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes getUnitLookupList.
        ''' </summary>
        Function EndgetUnitLookupList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
        
        ''' <summary>
        ''' Tenant lookup list; no filter is passed through this signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="getTenantLookupList", ReplyAction:="getTenantLookupList"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/IBPR00100StreamingService/getTenantLookupListR_ServiceExcep"& _ 
            "tionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function getTenantLookupList() As System.ServiceModel.Channels.Message
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="getTenantLookupList", ReplyAction:="getTenantLookupList")>  _
        Function BegingetTenantLookupList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Completes getTenantLookupList and returns its Message reply.
        ''' </summary>
        Function EndgetTenantLookupList(ByVal result As System.IAsyncResult) As System.ServiceModel.Channels.Message
    End Interface
End Namespace
