''' <summary>
''' Marked Serializable so binary serialization accepts it; a non-serializable member added here
''' would break that.
''' </summary>
<Serializable()>
Public Class GSM01302CommonDTO
    ''' <summary>
    ''' Gets or sets uniq key value.
    ''' </summary>
    ''' <value>Uniq key</value>
    ''' <returns>Uniq key value</returns>
    Public Property cPropertyId As String

    ''' <summary>
    ''' Gets or sets List data name.
    ''' </summary>
    ''' <value>List data name</value>
    ''' <returns>List data name value</returns>
    Public Property cPropertyName As String
End Class
