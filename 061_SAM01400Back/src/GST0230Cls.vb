Imports R_BackEnd

''' <summary>
''' Force expiration: every user's password loses its last change date, so its age is unknown and
''' counts as expired.
''' </summary>
Public Class GST0230Cls
    Public Sub sSetPasswordExpired()
        _Execute("UPDATE SAM_USER SET DLAST_UPDATE_PSWD = NULL")
    End Sub
End Class
