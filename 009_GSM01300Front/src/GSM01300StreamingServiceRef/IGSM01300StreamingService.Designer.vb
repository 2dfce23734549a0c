Imports System.ServiceModel

Namespace GSM01300StreamingServiceRef
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01300StreamingServiceRef.IGSM01300StreamingService"),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>
    Public Interface IGSM01300StreamingService

        <System.ServiceModel.OperationContractAttribute(Action:="getCoaType", ReplyAction:="getCoaType"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),
                                                    Action:="http://tempuri.org/IGSM01300StreamingService/getCoaTypeR_ServiceExceptionsFault",
                                                    Name:="R_ServiceExceptions",
                                                    Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getCoaType() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="getCoaType",
                                                        ReplyAction:="getCoaType")>
        Function BegingetCoaType(callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndgetCoaType(result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(Action:="getBsIs", ReplyAction:="getBsIs"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),
                                                    Action:="http://tempuri.org/IGSM01300StreamingService/getBsIsR_ServiceExceptionsFault",
                                                    Name:="R_ServiceExceptions",
                                                    Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getBsIs() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="getBsIs",
                                                        ReplyAction:="getBsIs")>
        Function BegingetBsIs(callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndgetBsIs(result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(Action:="getDbCr", ReplyAction:="getDbCr"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),
                                                    Action:="http://tempuri.org/IGSM01300StreamingService/getDbCrR_ServiceExceptionsFault",
                                                    Name:="R_ServiceExceptions",
                                                    Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getDbCr() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="getDbCr",
                                                        ReplyAction:="getDbCr")>
        Function BegingetDbCr(callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndgetDbCr(result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(Action:="getCoaList", ReplyAction:="getCoaList"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),
                                                    Action:="http://tempuri.org/IGSM01300StreamingService/getCoaListR_ServiceExceptionsFault",
                                                    Name:="R_ServiceExceptions",
                                                    Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getCoaList() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="getCoaList",
                                                        ReplyAction:="getCoaList")>
        Function BegingetCoaList(callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndgetCoaList(result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(Action:="getAvailableList", ReplyAction:="getAvailableList"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),
                                                    Action:="http://tempuri.org/IGSM01300StreamingService/getAvailableListR_ServiceExceptionsFault",
                                                    Name:="R_ServiceExceptions",
                                                    Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getAvailableList() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="getAvailableList",
                                                        ReplyAction:="getAvailableList")>
        Function BegingetAvailableList(callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndgetAvailableList(result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(Action:="getSelectedList", ReplyAction:="getSelectedList"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),
                                                    Action:="http://tempuri.org/IGSM01300StreamingService/getSelectedListR_ServiceExceptionsFault",
                                                    Name:="R_ServiceExceptions",
                                                    Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getSelectedList() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="getSelectedList",
                                                        ReplyAction:="getSelectedList")>
        Function BegingetSelectedList(callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndgetSelectedList(result As System.IAsyncResult) As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(Action:="getReport", ReplyAction:="getReport"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),
                                                    Action:="http://tempuri.org/IGSM01300StreamingService/getReportR_ServiceExceptionsFault",
                                                    Name:="R_ServiceExceptions",
                                                    Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function getReport() As System.ServiceModel.Channels.Message

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="getReport",
                                                        ReplyAction:="getReport")>
        Function BegingetReport(callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndgetReport(result As System.IAsyncResult) As System.ServiceModel.Channels.Message

    End Interface

End Namespace
