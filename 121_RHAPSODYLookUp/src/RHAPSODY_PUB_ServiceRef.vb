Imports System.Runtime.Serialization
Imports System.ServiceModel

' Proxy of RHAPSODY_PUB_Service (019): the lookup parameters and the code-to-description operations.
Namespace RHAPSODY_PUB_ServiceRef
    ''' <summary>
    ''' Holds the one namespace shared by every data contract in this proxy.
    ''' </summary>
    Friend Module Contract
        ''' <summary>
        ''' WCF's default data-contract namespace for the CLR namespace RHAPSODY_PUBBack. The
        ''' server's DTOs set no namespace of their own, so this must equal the one WCF derives for
        ''' them, or their members are not matched when a message is read.
        ''' </summary>
        Friend Const NS As String = "http://schemas.datacontract.org/2004/07/RHAPSODY_PUBBack"
    End Module

    ''' <summary>
    ''' Mirrors the server's GENERAL_PUB_DTO member for member. The DataMember names, leading
    ''' underscore included, are the wire names, so renaming a field on one side alone leaves it at
    ''' its default on the other.
    ''' </summary>
    <DataContract(Namespace:=NS)>
    Public Class GENERAL_PUB_DTO
        ''' <summary>
        ''' Names the lookup code, e.g. "GSL05000". LookUpForm turns it into the row type name
        ''' GSL05000DTO, and into the streaming context key cLookUpSenderFlag once the "_" is
        ''' dropped.
        ''' </summary>
        <DataMember> Public Property _cLookUpSenderFlag As String
        <DataMember> Public Property _cCompanyId As String
        <DataMember> Public Property _cForeignLanguage As String
        <DataMember> Public Property _cModuleId As String
        ''' <summary>
        ''' _cCode and the other single-code fields (_cApprovalCode, _cGlaccountNo, _cProgramId,
        ''' _cJrngrpCode) are not among RHAPSODY_PUBCls.Keys, so none of the list queries binds
        ''' them.
        ''' </summary>
        <DataMember> Public Property _cCode As String
        <DataMember> Public Property _cClassId As String
        <DataMember> Public Property _cClassApplication As String
        <DataMember> Public Property _cApprovalCode As String
        <DataMember> Public Property _cGlaccountNo As String
        <DataMember> Public Property _cGlaccountTp As String
        <DataMember> Public Property _cProgramId As String
        <DataMember> Public Property _cJrngrpCode As String
        <DataMember> Public Property _cJrngrpType As String
        ''' <summary>
        ''' For GSL03000, _cCategoryItem and _cCategoryType are matched exactly, while a blank
        ''' _cCategoryParent drops the parent filter.
        ''' </summary>
        <DataMember> Public Property _cCategoryItem As String
        <DataMember> Public Property _cCategoryType As String
        <DataMember> Public Property _cCategoryParent As String
        <DataMember> Public Property _cDeptCode As String
        ''' <summary>
        ''' The only Boolean field. The GSL00500 list shows every department when it is False and
        ''' only active ones when it is True.
        ''' </summary>
        <DataMember> Public Property _lActive As Boolean
    End Class

    <DataContract(Namespace:=NS)>
    Public Class HOTEL_PUB_DTO
        ''' <summary>
        ''' Of these fields only _cCompanyId, _cForeignLanguage and _cDeptCode have counterparts in
        ''' RHAPSODY_PUBCls.Keys. None of the list queries uses the user, product or request code.
        ''' </summary>
        <DataMember> Public Property _cLookUpSenderFlag As String
        <DataMember> Public Property _cCompanyId As String
        <DataMember> Public Property _cForeignLanguage As String
        <DataMember> Public Property _cUserId As String
        <DataMember> Public Property _cProductId As String
        ''' <summary>
        ''' ICL01300 and PJL01100 compare CDEPT_CODE with this value directly, with no blank escape
        ''' like the optional filters have, so a blank value lists only requests whose department
        ''' code is blank.
        ''' </summary>
        <DataMember> Public Property _cDeptCode As String
        <DataMember> Public Property _cRequestCode As String
    End Class

    ''' <summary>
    ''' The class name is the data-contract name, so it must stay GSL01100DescDTO to match the
    ''' server's reply type.
    ''' </summary>
    <DataContract(Namespace:=NS)>
    Public Class GSL01100DescDTO
        <DataMember> Public Property cApprovalCode As String
        <DataMember> Public Property cApprovalDesc As String
    End Class

    <DataContract(Namespace:=NS)>
    Public Class GSL08000DescDTO
        <DataMember> Public Property cProgramId As String
        <DataMember> Public Property cProgramName As String
    End Class

    ''' <summary>
    ''' Has the same members as ICL00100DescDTO but is a separate contract, because each operation's
    ''' reply is typed by its own server class name.
    ''' </summary>
    <DataContract(Namespace:=NS)>
    Public Class ICL00050DescDTO
        <DataMember> Public Property cProductId As String
        <DataMember> Public Property cProductName As String
    End Class

    <DataContract(Namespace:=NS)>
    Public Class ICL00100DescDTO
        <DataMember> Public Property cProductId As String
        <DataMember> Public Property cProductName As String
    End Class

    <DataContract(Namespace:=NS)>
    Public Class ICL01300DescDTO
        <DataMember> Public Property cRequestCode As String
        <DataMember> Public Property cRequestDescription As String
    End Class

    ''' <summary>Each operation gives Nothing for a code it does not know.</summary>
    <ServiceContract()>
    Public Interface IRHAPSODY_PUB_Service
        ''' <summary>
        ''' FaultContract lets a server-side R_ServiceExceptions arrive as FaultException(Of
        ''' R_ServiceExceptions), which GENERAL_PubServiceGateway._Call unpacks. The interface and
        ''' operation names form the default action, so they must match the server's.
        ''' </summary>
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpGeneralTableDesc(poPar As GENERAL_PUB_DTO) As String
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpActivityApprovalDesc(poPar As GENERAL_PUB_DTO) As GSL01100DescDTO
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpDepartmentMasterDesc(poPar As GENERAL_PUB_DTO) As String
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpJournalGroupDesc(poPar As GENERAL_PUB_DTO) As String
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpCOATableDesc(poPar As GENERAL_PUB_DTO) As String
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpProgramListDesc(poPar As GENERAL_PUB_DTO) As GSL08000DescDTO
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpUserDesc(poPar As HOTEL_PUB_DTO) As String
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpProductTableDesc(poPar As HOTEL_PUB_DTO) As ICL00050DescDTO
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpProductDesc(poPar As HOTEL_PUB_DTO) As ICL00100DescDTO
        <OperationContract(), FaultContract(GetType(R_ServiceExceptions))> Function getLookUpICRequestMasterDesc(poPar As HOTEL_PUB_DTO) As ICL01300DescDTO
    End Interface

    ''' <summary>
    ''' _Call asks R_ServiceClientWrapper for a client on each call and closes or aborts it
    ''' afterwards, so one instance serves one operation.
    ''' </summary>
    Public Class RHAPSODY_PUB_ServiceClient
        Inherits ClientBase(Of IRHAPSODY_PUB_Service)
        Implements IRHAPSODY_PUB_Service

        ''' <summary>
        ''' Binding and address come from the caller instead of from configuration, through
        ''' ClientBase's matching constructor.
        ''' </summary>
        Public Sub New(poBinding As Channels.Binding, poAddress As EndpointAddress)
            MyBase.New(poBinding, poAddress)
        End Sub

        ''' <summary>
        ''' Each method forwards to Channel, which ClientBase opens on first use, so no explicit
        ''' Open is needed before the call.
        ''' </summary>
        Public Function getLookUpGeneralTableDesc(poPar As GENERAL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpGeneralTableDesc
            Return Channel.getLookUpGeneralTableDesc(poPar)
        End Function
        Public Function getLookUpActivityApprovalDesc(poPar As GENERAL_PUB_DTO) As GSL01100DescDTO Implements IRHAPSODY_PUB_Service.getLookUpActivityApprovalDesc
            Return Channel.getLookUpActivityApprovalDesc(poPar)
        End Function
        Public Function getLookUpDepartmentMasterDesc(poPar As GENERAL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpDepartmentMasterDesc
            Return Channel.getLookUpDepartmentMasterDesc(poPar)
        End Function
        Public Function getLookUpJournalGroupDesc(poPar As GENERAL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpJournalGroupDesc
            Return Channel.getLookUpJournalGroupDesc(poPar)
        End Function
        Public Function getLookUpCOATableDesc(poPar As GENERAL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpCOATableDesc
            Return Channel.getLookUpCOATableDesc(poPar)
        End Function
        Public Function getLookUpProgramListDesc(poPar As GENERAL_PUB_DTO) As GSL08000DescDTO Implements IRHAPSODY_PUB_Service.getLookUpProgramListDesc
            Return Channel.getLookUpProgramListDesc(poPar)
        End Function
        Public Function getLookUpUserDesc(poPar As HOTEL_PUB_DTO) As String Implements IRHAPSODY_PUB_Service.getLookUpUserDesc
            Return Channel.getLookUpUserDesc(poPar)
        End Function
        Public Function getLookUpProductTableDesc(poPar As HOTEL_PUB_DTO) As ICL00050DescDTO Implements IRHAPSODY_PUB_Service.getLookUpProductTableDesc
            Return Channel.getLookUpProductTableDesc(poPar)
        End Function
        Public Function getLookUpProductDesc(poPar As HOTEL_PUB_DTO) As ICL00100DescDTO Implements IRHAPSODY_PUB_Service.getLookUpProductDesc
            Return Channel.getLookUpProductDesc(poPar)
        End Function
        Public Function getLookUpICRequestMasterDesc(poPar As HOTEL_PUB_DTO) As ICL01300DescDTO Implements IRHAPSODY_PUB_Service.getLookUpICRequestMasterDesc
            Return Channel.getLookUpICRequestMasterDesc(poPar)
        End Function
    End Class
End Namespace
