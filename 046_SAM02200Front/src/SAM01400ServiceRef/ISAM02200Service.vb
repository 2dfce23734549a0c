Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace SAM01400ServiceRef
    
    ''' <summary>
    ''' The Action and ReplyAction strings are what the server matches to dispatch a call, so each
    ''' must stay exactly as it is. The record calls use the R_IServicebaseOf_SAM02200DTO prefix
    ''' while the split and file calls use ISAM02200Service, and neither may be changed to match the
    ''' other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01400ServiceRef.ISAM02200Service")>  _
    Public Interface ISAM02200Service
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_GetRecord in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_GetRecordR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As SAM02200DTO) As SAM02200DTO
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_GetRecord in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As SAM02200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_GetRecord in the schema.
        '''</summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As SAM02200DTO
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_Save in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_SaveR_ServiceExceptionsFault"& _ 
            "", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As SAM02200DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As SAM02200DTO
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_Save in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As SAM02200DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_Save in the schema.
        '''</summary>
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As SAM02200DTO
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_Delete in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_DeleteR_ServiceExceptionsFaul"& _ 
            "t", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As SAM02200DTO)
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_Delete in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_SAM02200DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As SAM02200DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<summary>
        '''There are no comments for R_IServicebaseOf_SAM02200DTO.Svc_R_Delete in the schema.
        '''</summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
        
        '''<summary>
        '''There are no comments for saveSplitData in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM02200Service/saveSplitData", ReplyAction:="http://tempuri.org/ISAM02200Service/saveSplitDataResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02200Service/saveSplitDataR_ServiceExceptionsFault", Name:="R"& _ 
            "_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub saveSplitData(ByVal poParam As SplitDTO)
        
        '''<summary>
        '''There are no comments for saveSplitData in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM02200Service/saveSplitData", ReplyAction:="http://tempuri.org/ISAM02200Service/saveSplitDataResponse")>  _
        Function BeginsaveSplitData(ByVal poParam As SplitDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<summary>
        '''There are no comments for saveSplitData in the schema.
        '''</summary>
        Sub EndsaveSplitData(ByVal result As System.IAsyncResult)
        
        '''<summary>
        '''There are no comments for saveData in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM02200Service/saveData", ReplyAction:="http://tempuri.org/ISAM02200Service/saveDataResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM02200Service/saveDataR_ServiceExceptionsFault", Name:="R_Servi"& _ 
            "ceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub saveData(ByVal poParam As SaveFileDTO)
        
        '''<summary>
        '''There are no comments for saveData in the schema.
        '''</summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM02200Service/saveData", ReplyAction:="http://tempuri.org/ISAM02200Service/saveDataResponse")>  _
        Function BeginsaveData(ByVal poParam As SaveFileDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        '''<summary>
        '''There are no comments for saveData in the schema.
        '''</summary>
        Sub EndsaveData(ByVal result As System.IAsyncResult)
        
    End Interface
    
End Namespace
