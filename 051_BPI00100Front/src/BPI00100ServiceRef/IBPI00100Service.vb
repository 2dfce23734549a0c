' Declares the client-side WCF contract for a record service that fetches, saves and deletes a
' BPI00100DTO. Each operation appears twice: once as a synchronous call and once as a Begin/End
' pair with the same Action, so WCF treats both forms as one message exchange and a caller may use
' either. An R_ServiceExceptions fault is declared on each synchronous form, so a server error
' reaches the caller as that typed fault. The entity goes out as a DTO, and get and save also
' return a DTO.
Namespace BPI00100ServiceRef
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="BPI00100ServiceRef.IBPI00100Service")>  _
    Public Interface IBPI00100Service
        
        ''' <summary>
        ''' Sends a DTO and returns the DTO from the reply. An R_ServiceExceptions fault from the
        ''' server arrives as a typed fault rather than a generic one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_GetRecordResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_GetRecordR_ServiceExceptionsFau"& _ 
            "lt", Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_GetRecord(ByVal poEntity As BPI00100Front.BPI00100ServiceRef.BPI00100DTO) As BPI00100Front.BPI00100ServiceRef.BPI00100DTO
        
        ''' <summary>
        ''' AsyncPattern:=True, together with the same Action as Svc_R_GetRecord, makes this method
        ''' and the End method below the asynchronous form of one operation. The End method carries
        ''' no attribute because WCF pairs it by name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_GetRecord", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_GetRecordResponse")>  _
        Function BeginSvc_R_GetRecord(ByVal poEntity As BPI00100Front.BPI00100ServiceRef.BPI00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Takes the IAsyncResult returned by BeginSvc_R_GetRecord and yields the DTO. Any error
        ''' from the call is raised here.
        ''' </summary>
        Function EndSvc_R_GetRecord(ByVal result As System.IAsyncResult) As BPI00100Front.BPI00100ServiceRef.BPI00100DTO
        
        ''' <summary>
        ''' The eCRUDMode value travels with the entity, so this one operation serves every save
        ''' mode the caller passes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_SaveResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_SaveR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Function Svc_R_Save(ByVal poEntity As BPI00100Front.BPI00100ServiceRef.BPI00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode) As BPI00100Front.BPI00100ServiceRef.BPI00100DTO
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_Save", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_SaveResponse")>  _
        Function BeginSvc_R_Save(ByVal poEntity As BPI00100Front.BPI00100ServiceRef.BPI00100DTO, ByVal poCRUDMode As R_Common.eCRUDMode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndSvc_R_Save(ByVal result As System.IAsyncResult) As BPI00100Front.BPI00100ServiceRef.BPI00100DTO
        
        ''' <summary>
        ''' Although this is declared as a Sub, it is not one-way: the caller still waits for the
        ''' reply, which is how a declared fault can reach it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_DeleteResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_DeleteR_ServiceExceptionsFault",  _
            Name:="R_ServiceExceptions", Namespace:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub Svc_R_Delete(ByVal poEntity As BPI00100Front.BPI00100ServiceRef.BPI00100DTO)
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_Delete", ReplyAction:="http://tempuri.org/R_IServicebaseOf_BPI00100DTO/Svc_R_DeleteResponse")>  _
        Function BeginSvc_R_Delete(ByVal poEntity As BPI00100Front.BPI00100ServiceRef.BPI00100DTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' Returns no value, but it must still be called to finish the exchange and to rethrow any
        ''' error from the delete.
        ''' </summary>
        Sub EndSvc_R_Delete(ByVal result As System.IAsyncResult)
    End Interface
    
End Namespace
