Imports R_Common
Imports System.Runtime.Serialization
Imports R_CommonFrontBackAPI
Imports System.ServiceModel

Namespace GSM01300ServiceRef
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="GSM01300ServiceRef.IGSM01300Service")>
    Public Interface IGSM01300Service

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_GetRecordResponse"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_GetRecordR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function Svc_R_GetRecord(poEntity As GSM01300DTO) As GSM01300DTO

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_GetRecord",
                                                        ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_GetRecordResponse")>
        Function BeginSvc_R_GetRecord(poEntity As GSM01300DTO, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndSvc_R_GetRecord(result As System.IAsyncResult) As GSM01300DTO

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_SaveResponse"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_SaveR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function Svc_R_Save(poEntity As GSM01300DTO, poCRUDMode As R_Common.eCRUDMode) As GSM01300DTO

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_Save",
                                                        ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_SaveResponse")>
        Function BeginSvc_R_Save(poEntity As GSM01300DTO, poCRUDMode As R_Common.eCRUDMode, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndSvc_R_Save(result As System.IAsyncResult) As GSM01300DTO

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_DeleteResponse"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_DeleteR_ServiceExceptionsFault", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Sub Svc_R_Delete(poEntity As GSM01300DTO)

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_Delete",
                                                        ReplyAction:="http://tempuri.org/R_IServicebaseOf_GSM01300DTO/Svc_R_DeleteResponse")>
        Function BeginSvc_R_Delete(poEntity As GSM01300DTO, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Sub EndSvc_R_Delete(result As System.IAsyncResult)

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IGSM01300Service/GetCentralizedDataCondition",
                                                        ReplyAction:="http://tempuri.org/IGSM01300Service/GetCentralizedDataConditionResponse"),
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions),
                                                    Action:="http://tempuri.org/IGSM01300Service/GetCentralizedDataConditionR_ServiceExceptionsFault",
                                                    Name:="R_ServiceExceptions",
                                                    Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>
        Function GetCentralizedDataCondition(poParam As GSM01300DTO) As GSM01300DTO

        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=True,
                                                        Action:="http://tempuri.org/IGSM01300Service/GetCentralizedDataCondition",
                                                        ReplyAction:="http://tempuri.org/IGSM01300Service/GetCentralizedDataConditionResponse")>
        Function BeginGetCentralizedDataCondition(poParam As GSM01300DTO, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult

        Function EndGetCentralizedDataCondition(result As System.IAsyncResult) As GSM01300DTO

    End Interface

End Namespace
