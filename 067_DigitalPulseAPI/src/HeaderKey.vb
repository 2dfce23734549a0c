''' <summary>
''' Holds the company and user ids that GetWebAPIHeaderKey reads, trimmed, from the CompanyId and
''' UserId request headers, for CheckWebAPIHeaderKeyParameter to compare with its arguments.
''' </summary>
Public Class HeaderKey

    Private _CCOMPANY_ID As String
    Public Property CCOMPANY_ID() As String
        Get
            Return _CCOMPANY_ID
        End Get
        Set(ByVal Value As String)
            _CCOMPANY_ID = Value
        End Set
    End Property

    Private _CUSER_ID As String
    Public Property CUSER_ID() As String
        Get
            Return _CUSER_ID
        End Get
        Set(ByVal Value As String)
            _CUSER_ID = Value
        End Set
    End Property
End Class
