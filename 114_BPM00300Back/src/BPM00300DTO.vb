Imports R_BackEnd

''' <summary>
''' The terms and conditions of one transaction code of a property (BPM_TERM_CONDITION).
''' </summary>
<Serializable()>
Public Class BPM00300DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property CCOMPANY_ID As String
    Public Property CUSER_ID As String
    Public Property CLANG_ID As String
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    Public Property CTERM_CONDITION As String
    Public Property LEDITABLE_ON_TRX As Boolean
End Class
