Namespace R_Common
    ''' <summary>
    ''' Big Object - Data ini akan dikirimkan pada saat attch file berjalan ( business side - server )
    ''' - Jika menggunakan batching, File akan terisi content file yang di upload per part (1 part contoh 1000000 byte ) 
    ''' - Jika tidak menggunakan batching, File akan terisi content file secara keseluruhan ( 1 part contoh sebesar file )
    ''' - Big object akan terisi hasil upload 
    ''' </summary>
    <Serializable()>
    Public Structure R_AttachFilePar
        Public Key As R_UploadAndProcessKey
        Public File As R_File
        ''' <summary>
        ''' With batching, a 2,500,000-byte file in 1,000,000-byte parts arrives as 1,000,000,
        ''' 1,000,000 and 500,000 bytes.
        ''' </summary>
        Public BigObject As Byte()
        Public UserParameters As List(Of R_KeyValue)


    End Structure
End Namespace
