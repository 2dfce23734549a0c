''' <summary>
''' Code and description rows of the GSM01000 combos (properties, delimiters, departments), and the
''' department codes that GSM01000DeptList hands to GSM01001Cls as its batch.
''' </summary>
<Serializable()>
Public Class GSM01000CommonDTO
    Public Property CCODE As String
    Public Property CDESC As String
    Public Property CNAME As String
    Public Property cDeptCode As String
End Class

''' <summary>
''' One transaction code of a property (GSM01000Cls.getTransProfile).
''' </summary>
<Serializable()>
Public Class GSM01000TransProfileDTOnon
    Public Property cTransactionCode As String
    Public Property cTransactionName As String
    Public Property cModuleId As String
    Public Property cModuleName As String
End Class

''' <summary>
''' One department of the tree in GSM01000DeptList (GSM01001Cls.getListDepartment).
''' </summary>
<Serializable()>
Public Class GSM01000DeptListDTO
    Public Property CPROPERTY_ID As String
    Public Property IDEPT_LEVEL As Integer
    Public Property CDEPT_CODE As String
    Public Property CDEPT_NAME As String
    Public Property CPARENT_DEPT As String
    Public Property LSELECTED As Boolean
    Public Property PARENT_DEPT As String
    Public Property CNODE_NAME As String
End Class

''' <summary>
''' One last-used document number (GSM01010Cls.getDataGridTransNum).
''' </summary>
<Serializable()>
Public Class GSM01010DocNumGridDTOnon
    Public Property cPeriodNo As String
    Public Property cDeptCode As String
    Public Property iLastNumber As Integer
    Public Property cDeptName As String
    Public Property cYear As String
    Public Property iYear As Integer
    Public Property CPROPERTY_ID As String
End Class

''' <summary>
''' One approver, department or replacement user (GSM01020Cls lists).
''' </summary>
<Serializable()>
Public Class GSM01020UserAppDTOnon
    Public Property cCompanyId As String
    Public Property cTransCode As String
    Public Property cDeptCode As String
    Public Property cUserId As String
    Public Property cUserName As String
    Public Property cDeptName As String
    Public Property nValue As Decimal
    Public Property iSequence As Integer
    Public Property cApprovalMode As String
    Public Property lApprovalDept As Boolean
    Public Property cUserReplacement As String
    Public Property lTemporary As Boolean
    Public Property cStartDate As String
    Public Property cEndDate As String
    Public Property dStartDate As Nullable(Of DateTime)
    Public Property dEndDate As Nullable(Of DateTime)
    Public Property cCreateBy As String
    Public Property dCreateDate As Date
    Public Property CPROPERTY_ID As String
End Class

''' <summary>
''' One user-level parameter of a transaction (GSM01030Cls.getTransParam).
''' </summary>
<Serializable()>
Public Class GSM01030ParamDTOnon
    Public Property cCode As String
    Public Property cDescription As String
    Public Property lActiveFlag As Boolean
    Public Property iUserLevel As Integer
    Public Property iValue As Integer
    Public Property cUpdateBy As String
    Public Property dUpdateDate As DateTime
End Class

''' <summary>
''' One row of the user-level parameter sheet (Sheet1, B:E) that GSM01000UploadForm hands to
''' GSM01030Cls as its batch.
''' </summary>
<Serializable()>
Public Class ExcelDTO
    Public Property CODE As String
    Public Property DESCRIPTION As String
    Public Property USER_LEVEL As Integer
    Public Property VALUE As Integer
End Class

''' <summary>
''' Rows of GSM01000ChangeUserSequence's mover grid, per department and for all departments; the
''' save reads the cells by these positions.
''' </summary>
<Serializable()>
Public Class ChangeUserSeqDTO
    Public Property cDeptName As String
    Public Property cUserId As String
    Public Property cUserName As String
    Public Property nValue As Decimal
End Class

<Serializable()>
Public Class ChangeUserSeqAllDeptDTO
    Public Property cUserId As String
    Public Property cUserName As String
    Public Property nValue As Decimal
End Class
