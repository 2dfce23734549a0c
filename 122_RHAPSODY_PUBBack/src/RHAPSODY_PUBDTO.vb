Imports System.Runtime.Serialization

''' <summary>The lookup parameter of the general tables, as the client's proxy (RHAPSODY_PUB_ServiceRef) sends it.</summary>
<DataContract()>
Public Class GENERAL_PUB_DTO
    ''' <summary>
    ''' The wire names include the underscore and must match the client proxy's mirror class.
    ''' ToParameters strips the underscore, giving the lookup code under cLookUpSenderFlag.
    ''' </summary>
    <DataMember> Public Property _cLookUpSenderFlag As String
    <DataMember> Public Property _cCompanyId As String
    <DataMember> Public Property _cForeignLanguage As String
    <DataMember> Public Property _cModuleId As String
    <DataMember> Public Property _cCode As String
    <DataMember> Public Property _cClassId As String
    <DataMember> Public Property _cClassApplication As String
    <DataMember> Public Property _cApprovalCode As String
    <DataMember> Public Property _cGlaccountNo As String
    <DataMember> Public Property _cGlaccountTp As String
    <DataMember> Public Property _cProgramId As String
    <DataMember> Public Property _cJrngrpCode As String
    <DataMember> Public Property _cJrngrpType As String
    <DataMember> Public Property _cCategoryItem As String
    <DataMember> Public Property _cCategoryType As String
    <DataMember> Public Property _cCategoryParent As String
    <DataMember> Public Property _cDeptCode As String
    ''' <summary>
    ''' The only non-string field. Through getLookUpList's "l" rule it becomes a bit, and False
    ''' lists every department for GSL00500.
    ''' </summary>
    <DataMember> Public Property _lActive As Boolean
End Class

''' <summary>The lookup parameter of users, products and requests.</summary>
<DataContract()>
Public Class HOTEL_PUB_DTO
    ''' <summary>
    ''' Its fields _cUserId, _cProductId and _cRequestCode have no counterpart in
    ''' RHAPSODY_PUBCls.Keys, so no list query binds them.
    ''' </summary>
    <DataMember> Public Property _cLookUpSenderFlag As String
    <DataMember> Public Property _cCompanyId As String
    <DataMember> Public Property _cForeignLanguage As String
    <DataMember> Public Property _cUserId As String
    <DataMember> Public Property _cProductId As String
    <DataMember> Public Property _cDeptCode As String
    <DataMember> Public Property _cRequestCode As String
End Class

''' <summary>
''' The class name is the data-contract name that the client's GSL01100DescDTO is matched against,
''' so renaming it breaks the reply.
''' </summary>
<DataContract()>
Public Class GSL01100DescDTO
    <DataMember> Public Property cApprovalCode As String
    <DataMember> Public Property cApprovalDesc As String
End Class

<DataContract()>
Public Class GSL08000DescDTO
    <DataMember> Public Property cProgramId As String
    <DataMember> Public Property cProgramName As String
End Class

<DataContract()>
Public Class ICL00050DescDTO
    <DataMember> Public Property cProductId As String
    <DataMember> Public Property cProductName As String
End Class

''' <summary>
''' Has the same members as ICL00050DescDTO but its own contract name, which the client proxy's
''' class of the same name depends on.
''' </summary>
<DataContract()>
Public Class ICL00100DescDTO
    <DataMember> Public Property cProductId As String
    <DataMember> Public Property cProductName As String
End Class

<DataContract()>
Public Class ICL01300DescDTO
    <DataMember> Public Property cRequestCode As String
    <DataMember> Public Property cRequestDescription As String
End Class
