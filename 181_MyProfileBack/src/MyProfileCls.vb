Imports R_Common
Imports R_BackEnd

''' <summary>
''' Reads and edits a user's own name, e-mail and culture; the profile cannot be added or deleted
''' here.
''' </summary>
Public Class MyProfileCls
    Inherits R_BusinessObject(Of MyProfileDTO)

    Protected Overrides Function R_Display(poEntity As MyProfileDTO) As MyProfileDTO
        ' Also reads position and last password change; saving does not write them.
        Return R_Utility.R_ConvertTo(Of MyProfileDTO)(_Query("SELECT CUSER_ID, CUSER_NAME, CEMAIL_ADDRESS, CPOSITION, CCULTURE_ID, DLAST_UPDATE_PSWD FROM SAM_USER (NOLOCK) WHERE CUSER_ID = @CUSER_ID",
                                                             "@CUSER_ID", poEntity.CUSER_ID)).FirstOrDefault()
    End Function

    Protected Overrides Sub R_Saving(poNewEntity As MyProfileDTO, poCRUDMode As eCRUDMode)
        ' Add mode returns without writing, so a profile cannot be created here.
        If poCRUDMode <> eCRUDMode.EditMode Then Exit Sub
        With poNewEntity
            ' Position and password are left unchanged. A blank DDATE takes the server time; any
            ' other value must match yyyy-MM-dd HH:mm:ss or ParseExact throws.
            _Execute("UPDATE SAM_USER SET CUSER_NAME = @CUSER_NAME, CEMAIL_ADDRESS = @CEMAIL_ADDRESS, CCULTURE_ID = @CCULTURE_ID, CUPDATE_BY = @CUSER_LOGIN, DUPDATE_DATE = @DDATE WHERE CUSER_ID = @CUSER_ID",
                     "@CUSER_NAME", .CUSER_NAME, "@CEMAIL_ADDRESS", .CEMAIL_ADDRESS, "@CCULTURE_ID", .CCULTURE_ID, "@CUSER_LOGIN", .CUSER_LOGIN,
                     "@DDATE", If(String.IsNullOrWhiteSpace(.DDATE), Date.Now, Date.ParseExact(.DDATE, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)), "@CUSER_ID", .CUSER_ID)
        End With
    End Sub

    ''' <summary>
    ''' Empty, so deleting a profile does nothing.
    ''' </summary>
    Protected Overrides Sub R_Deleting(poEntity As MyProfileDTO)
    End Sub
End Class
