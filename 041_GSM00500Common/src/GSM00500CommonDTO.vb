''' <summary>
''' Code/description row of the property combo (getComboPropertyList) and the user row of the
''' GSM00511/GSM00512 batches (BinaryFormatter bytes, so client and server load this one type).
''' </summary>
<Serializable()>
Public Class GSM00500CommonDTO
    Public Property CCODE As String
    Public Property CDESC As String
    Public Property cUserId As String
End Class

''' <summary>
''' One row of the "Departments" sheet of GSM00520, in sheet column order; the batch bulk-copies
''' these rows into #RAW_DATA, whose columns bear the same names.
''' </summary>
<Serializable()>
Public Class ExcelDTO
    Public Property SequenceNo As Integer?
    Public Property ParentDepartment As String
    Public Property DepartmentLevel As Integer
    Public Property DepartmentCode As String
    Public Property DepartmentName As String
    Public Property IsAvailableForEveryone As Boolean
    Public Property IsActive As Boolean
    Public Property InactiveDate As String
End Class
