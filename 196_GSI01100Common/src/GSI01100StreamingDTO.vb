''' <summary>
''' One approval log group of the module combo.
''' </summary>
<Serializable()>
Public Class GSI01100ComboboxDTO
    Public Property cCode As String
    Public Property cDescription As String
End Class

''' <summary>
''' One approval of the log: when and by whom, the reference approved, the activity and the reason.
''' </summary>
<Serializable()>
Public Class GSI01100StreamingDTO
    Public Property dApproval_Date As Date
    Public Property cApproval_User_Id As String
    Public Property cReference_No As String
    Public Property cApproval_Code As String
    Public Property cApproval_Desc As String
    Public Property cReason_Code As String
    Public Property cReason_Desc As String
End Class
