Imports R_BackEnd

''' <summary>
''' A user of a property (BPM_PROPERTY_USER, dates yyyyMMdd) and an entry of the activity approval
''' log, which the approval flow of BPM00100 sends through the same service.
''' </summary>
<Serializable()>
Public Class BPM00101DTO
    Inherits R_BackEnd.R_DTOBase
    Public Property CCOMPANY_ID As String
    Public Property CLANG_ID As String
    Public Property CPROPERTY_ID As String
    Public Property CPROPERTY_NAME As String
    Public Property CUSER_ID As String
    Public Property cUser_Name As String
    Public Property LTIME_LIMITATION As Boolean
    Public Property CSTART_DATE As String
    Public Property CEND_DATE As String
    Public Property DSTART_DATE As DateTime?
    Public Property DEND_DATE As DateTime?
    Public Property IAPPROVAL_MODE As Integer
    Public Property CAPPROVAL_USER As String
    Public Property CAPPROVAL_USER_ID As String
    Public Property CAPPROVAL_CODE As String
    Public Property CAPPROVAL_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CREFERENCE_INFO As String
    Public Property CACTIVITY_USER_ID As String
    Public Property CREASON_CODE As String
    Public Property CAPPROVAL_NOTE As String
End Class
