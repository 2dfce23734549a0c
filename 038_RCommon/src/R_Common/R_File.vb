Namespace R_Common

    ''' <summary>
    ''' File merupakan kumpulan informasi dari file (misal, file id, file description, path file, extention file,etc)
    ''' </summary>
    <Serializable()>
    Public Structure R_File
        ''' <summary>
        ''' No path is stored here; location comes from FilePath fields in other types.
        ''' </summary>
        Public FileId As String
        Public FileDescription As String
        Public FileExtension As String
    End Structure

End Namespace
