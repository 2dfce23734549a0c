''' <summary>
''' Holds what GetPublicWebAPIHeaderKey reads: CCLIENT_ID from the CLIENT_ID header and CUSER_ID
''' from the CCUSTOMER_ID header, both trimmed.
''' </summary>
Public Class PublicHeaderKey

    Private _CCLIENT_ID As String
    Public Property CCLIENT_ID() As String
        Get
            Return _CCLIENT_ID
        End Get
        Set(ByVal Value As String)
            _CCLIENT_ID = Value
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
