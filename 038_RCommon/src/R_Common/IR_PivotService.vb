' Declares a WCF contract for pivot templates, with load, list, delete and save operations that
' each take R_PivotPar; loading returns one template, and listing returns several.
Imports System.ServiceModel

Namespace R_Common
    <ServiceContract()>
    <R_BindingMode(eBindingMode.Regular)>
    Public Interface IR_PivotService
        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_LoadPivotTemplate(poPivotPar As R_PivotPar) As R_PivotPar

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_LoadPivotTemplateList(poPivotPar As R_PivotPar) As List(Of R_PivotPar)

        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Sub Svc_R_DeletePivotTemplate(poPivotPar As R_PivotPar)

        ''' <summary>
        ''' The save mode travels as a plain string rather than as eCRUDMode.
        ''' </summary>
        <OperationContract()>
        <FaultContract(GetType(R_ServiceExceptions))>
        Sub Svc_R_SavePivotTemplate(poPivotPar As R_PivotPar, pcMode As String)
    End Interface
End Namespace
