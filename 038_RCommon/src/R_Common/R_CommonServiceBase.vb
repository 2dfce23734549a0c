' Defines the CRUD mode enum and a generic WCF contract for reading, saving and deleting one
' entity type, which must derive from R_DTOBase.
Imports System.ServiceModel

Namespace R_Common
    Public Enum eCRUDMode
        NormalMode
        AddMode
        EditMode
        ''' <summary>
        ''' An alias that shares EditMode's value of 2, so DeleteMode, which follows it, becomes 3.
        ''' </summary>
        UpdateMode = EditMode
        DeleteMode
    End Enum

    ''' <summary>
    ''' Common service base, dideklarasikan di layer VCM
    ''' </summary>
    ''' <typeparam name="E">Entity yang merupakan turunan dari R_DTOBase</typeparam>
    <ServiceContract()>
    Public Interface R_ICommonServicebase(Of E As R_DTOBase)
        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_GetRecord(poEntity As E) As E

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Function Svc_R_Save(poEntity As E, poCRUDMode As eCRUDMode) As E

        <FaultContract(GetType(R_ServiceExceptions))>
        <OperationContract()>
        Sub Svc_R_Delete(poEntity As E)

    End Interface

End Namespace
