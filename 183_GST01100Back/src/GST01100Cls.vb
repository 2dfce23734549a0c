Imports R_Common
Imports R_BackEnd

''' <summary>
''' Approval authorisation: an approval code is set up for a company in GSM_ACTIVITY_APPROVAL; with
''' option 0 every user of the company may approve it, else only its users in GSX_ACTAPPV_USER.
''' </summary>
Public Class GST01100Cls
    Inherits R_BusinessObject(Of GST01100DTO)

    ''' <summary>
    ''' The approval code's setting, Nothing when the company has none for it.
    ''' </summary>
    Public Function CheckApprovalUser(poParam As GST01100DTO) As GST01100DTO
        Dim loTable As DataTable = _Query("SELECT CCOMPANY_ID, CAPPROVAL_CODE FROM GSM_ACTIVITY_APPROVAL (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID AND CAPPROVAL_CODE = @CAPPROVAL_CODE",
                                          "@CCOMPANY_ID", poParam.cCompanyId, "@CAPPROVAL_CODE", poParam.cApprovalCode)
        If loTable.Rows.Count = 0 Then Return Nothing
        Return New GST01100DTO With {.cCompanyId = poParam.cCompanyId, .cApprovalCode = poParam.cApprovalCode}
    End Function

    ''' <summary>
    ''' The logged-in user as the approver when that user may approve the code, else Nothing.
    ''' </summary>
    Public Function CheckUserRight(poParam As GST01100DTO) As GST01100DTO
        If Validation(New GST01100DTO With {.cCompanyId = poParam.cCompanyId, .cApprovalCode = poParam.cApprovalCode, .cApprovalUser = poParam.cLoginId}) = 0 Then Return Nothing
        Return New GST01100DTO With {.cCompanyId = poParam.cCompanyId, .cApprovalCode = poParam.cApprovalCode, .cApprovalUser = poParam.cLoginId}
    End Function

    ''' <summary>
    ''' GSM_ACTIVITY_APPROVAL holds no description: the code comes back with an empty one, which
    ''' the dialog shows as the code.
    ''' </summary>
    Public Function GetApprovalDescription(poParam As GST01100DTO) As GST01100DTO
        Return New GST01100DTO With {.cCompanyId = poParam.cCompanyId, .cApprovalCode = poParam.cApprovalCode, .cApprovalDesc = ""}
    End Function

    ''' <summary>
    ''' 1 when cApprovalUser may approve the code for the company, 0 when not.
    ''' </summary>
    Public Function Validation(poParam As GST01100DTO) As Integer
        Return CInt(_Query("SELECT COUNT(1) AS N FROM GSM_ACTIVITY_APPROVAL A (NOLOCK) WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CAPPROVAL_CODE = @CAPPROVAL_CODE AND " &
                           "((IFNULL(A.IAPPROVAL_OPTION, 0) = 0 AND EXISTS (SELECT 1 FROM SAM_USER_COMPANY C WHERE C.CCOMPANY_ID = A.CCOMPANY_ID AND C.CUSER_ID = @CUSER_ID)) " &
                           "OR EXISTS (SELECT 1 FROM GSX_ACTAPPV_USER U WHERE U.CCOMPANY_ID = A.CCOMPANY_ID AND U.CAPPROVAL_CODE = A.CAPPROVAL_CODE AND U.CAPPROVAL_USER = @CUSER_ID))",
                           "@CCOMPANY_ID", poParam.cCompanyId, "@CAPPROVAL_CODE", poParam.cApprovalCode, "@CUSER_ID", poParam.cApprovalUser).Rows(0)(0))
    End Function

    Protected Overrides Function R_Display(poEntity As GST01100DTO) As GST01100DTO
        Return CheckApprovalUser(poEntity)
    End Function

    Protected Overrides Sub R_Saving(poNewEntity As GST01100DTO, poCRUDMode As eCRUDMode)
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As GST01100DTO)
    End Sub
End Class
