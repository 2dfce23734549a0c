' Declares the client-side service contract for a single operation, CheckCompany, which sends one
' ParameterDTO and returns no value. The operation is exposed twice: as a blocking call and as a
' Begin/End pair that uses the same action and reply action. Server errors on the blocking call
' are declared as R_ServiceExceptions faults.
Option Strict On
Option Explicit On

Namespace SAM01600ServiceRef
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="SAM01600ServiceRef.ISAM01600Service")>  _
    Public Interface ISAM01600Service
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ISAM01600Service/CheckCompany", ReplyAction:="http://tempuri.org/ISAM01600Service/CheckCompanyResponse"),  _
         System.ServiceModel.FaultContractAttribute(GetType(R_Common.R_ServiceExceptions), Action:="http://tempuri.org/ISAM01600Service/CheckCompanyR_ServiceExceptionsFault", Name:="R_ServiceExceptions", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common")>  _
        Sub CheckCompany(ByVal poParam As SAM01600Front.SAM01600ServiceRef.ParameterDTO)
        
        ''' <summary>
        ''' AsyncPattern marks this Begin/End pair as the same operation as the blocking
        ''' CheckCompany, not a second one. EndCheckCompany must receive the IAsyncResult that
        ''' BeginCheckCompany returned.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://tempuri.org/ISAM01600Service/CheckCompany", ReplyAction:="http://tempuri.org/ISAM01600Service/CheckCompanyResponse")>  _
        Function BeginCheckCompany(ByVal poParam As SAM01600Front.SAM01600ServiceRef.ParameterDTO, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Sub EndCheckCompany(ByVal result As System.IAsyncResult)
    End Interface
End Namespace
