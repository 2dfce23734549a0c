''' <summary>
''' Serializable carrier of nine plain properties, seven text and two DateTime, with no logic of its
''' own.
''' </summary>
<Serializable()> _
Public Class GSM01300TemporaryDTO

    Public Property CGLACCOUNT_NO As String

    Public Property CGLACCOUNT_TP As String

    Public Property CGLACCOUNT_NAME As String

    Public Property CBSIS As String

    Public Property CDBCR As String

    Public Property CCREATE_BY As String

    ''' <summary>
    ''' DateTime is a value type, so an unset date holds DateTime.MinValue rather than Nothing.
    ''' </summary>
    Public Property DCREATE_DATE As DateTime

    Public Property CUPDATE_BY As String

    Public Property DUPDATE_DATE As DateTime

End Class
