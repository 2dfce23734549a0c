Namespace R_Common
''' <summary>
''' Serializable lets serializers that honor this attribute persist both private backing fields, so
''' renaming them may break previously saved data.
''' </summary>
<Serializable>
Public Class R_NameValue
    Private _Name As String
    Private _Value As String

    ''' <summary>
    ''' Name and Value store any assigned string, including Nothing, without validation.
    ''' </summary>
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Public Property Value As String
        Get
            Return _Value
        End Get
        Set(value As String)
            _Value = value
        End Set
    End Property

End Class
End Namespace
