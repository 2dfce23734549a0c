Namespace R_Common
    ''' <summary>
    ''' Interface - interface ini merupakan interface yang harus diimplementasikan (business side - server )
    ''' oleh user apabila menggunakan process file
    ''' </summary>
    Public Interface R_IProcessFile
        ''' <summary>
        ''' Used when UploadType is ProcessFile; the implementer gets a server-side path, not the
        ''' uploaded bytes.
        ''' </summary>
        Sub R_ProcessFile(poProcessFile As R_ProcessFilePar)
    End Interface

    ''' <summary>
    ''' Data (Parameters) - Data ini akan dikirimkan pada saat process file berjalan ( business side - server )
    ''' </summary>
    <Serializable()>
    Public Structure R_ProcessFilePar
        Public Key As R_UploadAndProcessKey
        ''' <summary>
        ''' Lokasi dari file yang akan diproses ( business side - server )
        ''' </summary>
        Public FilePath As String
        ''' <summary>
        ''' Nothing in a default structure, so implementers must handle a missing list.
        ''' </summary>
        Public UserParameters As List(Of R_KeyValue)
    End Structure

End Namespace
