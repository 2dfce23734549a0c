''' <summary>
''' One transaction code of a property as GSM01100 shows and saves it; CCOMPANY_ID, CUSER_ID and
''' CLANG_ID carry the caller.
''' </summary>
<Serializable()>
Public Class GSM01100DTO
    Inherits R_BackEnd.R_DTOBase

    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    Public Property CMODULE_ID As String
    Public Property CTABLE_NAME As String
    Public Property CPROGRAM_ID As String
    Public Property CREPORT_ID As String
    Public Property CAFTER_APPROVAL_STATUS As String
    Public Property CCOMPANY_ID As String
    Public Property CUSER_ID As String
    Public Property CLANG_ID As String
End Class
