''' <summary>
''' Declares four serializable data-transfer classes, each inheriting R_BackEnd.R_DTOBase, that
''' carry department records, department tree nodes, user-to-department rows and department
''' selection rows. They hold only auto-implemented properties and no behaviour, so any rule on
''' their values lives in the code that fills and reads them. Several fields repeat across the
''' classes under the same names and types.
''' </summary>
<Serializable>
Public Class GSM00500DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property cCompanyId As String
    Public Property cUserId As String
    Public Property cParentDept As String
    Public Property cParentDeptName As String
    Public Property iDeptLevel As Integer
    Public Property cDeptCode As String
    Public Property cDeptName As String
    Public Property cCenterCode As String
    Public Property cCenterName As String
    Public Property cManagerName As String
    Public Property lEveryoneFlag As Boolean
    Public Property lActiveFlag As Boolean
    ''' <summary>
    ''' The non-active date is held twice, as text here and as a DateTime below, and nothing in this
    ''' class keeps the two in step.
    ''' </summary>
    Public Property cNonActiveDate As String
    ''' <summary>
    ''' If it is never assigned, a DateTime property reads as DateTime.MinValue rather than an empty
    ''' value.
    ''' </summary>
    Public Property dNonActiveDate As DateTime
    Public Property cUpdateBy As String
    Public Property dUpdateDate As DateTime
    Public Property cCreateBy As String
    Public Property dCreateDate As DateTime
    Public Property cLanguageId As String
    Public Property cCode As String
    Public Property cDesc As String
    Public Property CPROPERTY_ID As String

End Class

<Serializable>
Public Class GSM00500TreeDTO
    Inherits R_BackEnd.R_DTOBase
    Public Property cParentDept As String
    Public Property cParentDeptName As String
    Public Property iDeptLevel As Integer
    Public Property cDeptCode As String
    Public Property cDeptName As String
    Public Property cNodeName As String
    ''' <summary>
    ''' A Boolean property defaults to False until it is set.
    ''' </summary>
    Public Property lChecked As Boolean
End Class

<Serializable>
Public Class GSM00510DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property cUserId As String
    Public Property cUserName As String
    Public Property cCompanyId As String
    Public Property cParentDept As String
    Public Property cParentDeptName As String
    Public Property iDeptLevel As Integer
    Public Property cDeptCode As String
    Public Property cDeptName As String
    Public Property cNodeName As String
    Public Property cCreateBy As String
    Public Property dCreateDate As DateTime
    Public Property CPROPERTY_ID As String
End Class

<Serializable>
Public Class GSM00511DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property cDeptCode As String
    Public Property cDeptName As String
    ''' <summary>
    ''' The selected and exist states are separate flags, and both start as False.
    ''' </summary>
    Public Property lSelected As Boolean
    Public Property lExist As Boolean
    Public Property cUserId As String
    Public Property cUserName As String
    Public Property cCompanyId As String
    Public Property cFromDeptCode As String
    Public Property cPosition As String
    Public Property cAllDepartment As String
    Public Property CPROPERTY_ID As String
End Class
