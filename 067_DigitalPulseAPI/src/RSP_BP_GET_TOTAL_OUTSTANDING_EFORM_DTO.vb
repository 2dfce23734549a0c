''' <summary>
''' Holds two Integer counts: outstanding e-forms and unread e-forms.
''' </summary>
Public Class RSP_BP_GET_TOTAL_OUTSTANDING_EFORM_DTO
    Public Property ITOTAL_OUTSTANDING_EFORM As Integer
    Public Property ITOTAL_UNREAD_EFORM As Integer

End Class
