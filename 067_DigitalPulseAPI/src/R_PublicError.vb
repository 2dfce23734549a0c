''' <summary>
''' Carries an error as a code and message pair, both strings.
''' </summary>
Public Class R_PublicError
    Public Property code As String
    Public Property message As String

End Class
