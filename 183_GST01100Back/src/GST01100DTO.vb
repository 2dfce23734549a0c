Imports R_BackEnd

''' <summary>
''' An approval check: the company and approval code, the logged-in user (cLoginId) and the
''' approver found or typed (cApprovalUser).
''' </summary>
<Serializable()>
Public Class GST01100DTO
    Inherits R_DTOBase

    Public Property cCompanyId As String
    Public Property cApprovalCode As String
    Public Property cApprovalDesc As String
    Public Property cApprovalUser As String
    Public Property cLoginId As String
    Public Property cLangId As String
    Public Property cCreateBy As String
    Public Property cCreateDate As String
    Public Property cUpdateBy As String
    Public Property cUpdateDate As String
    Public Property dCreateDate As Date
    Public Property dUpdateDate As Date
End Class
