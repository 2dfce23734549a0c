' Declares a WCF email contract: one operation accepts a keyed, sequence-numbered byte payload;
' the other takes a send command and returns a string.
Imports System.ServiceModel

Namespace R_Common
    <ServiceContract()>
    <R_BindingMode(eBindingMode.Regular)>
    Public Interface IR_EmailEngineService
        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Sub Svc_R_EmailEngineLoadData(poData As R_EmailEngineDataPar)

        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Function Svc_R_EmailEngineProcessData(podata As R_EmailEngineCommandPar) As String
    End Interface
End Namespace
