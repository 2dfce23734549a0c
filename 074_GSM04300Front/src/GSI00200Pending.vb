' Placeholder, built only while GSI00200Front (072) is not in All.slnx (see GSM04300Front.vbproj):
' the change-log pop-up's form and parameter under the names GSM04300 uses, an empty form.
Namespace Global.GSI00200Front
    Public Class GSI00200
        Inherits R_FrontEnd.R_FormBase
    End Class

    Namespace GSI00200ServiceRef
        Public Class GSI00200DTO
            Public Property _cCompanyId As String
            Public Property _cProgramId As String
            Public Property _iMode As Integer
        End Class
    End Namespace
End Namespace
