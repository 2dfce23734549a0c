''' <summary>
''' The company and user whose password R_FrontEnd.ChangePass changes.
''' </summary>
Public Class ParamDTO
    Public Property CompId As String
    Public Property UserId As String
End Class
