Namespace R_Common

    ''' <summary>
    ''' Interface - interface ini merupakan interface yang harus diimplementasikan (business side - server )
    ''' oleh user apabila menggunakan batch process
    ''' </summary>
    Public Interface R_IBatchProcess
        ''' <summary>
        ''' Implemented by the business class named in R_UploadCommand.ClassName when UploadType is
        ''' BatchProcess.
        ''' </summary>
        Sub R_BatchProcess(poBatchProcessPar As R_BatchProcessPar)
    End Interface

    ''' <summary>
    ''' Data (Parameters) - Data ini akan dikirimkan pada saat batch process berjalan ( business side - server )
    ''' - Big object akan terisi hasil upload 
    ''' </summary>
    <Serializable()>
    Public Structure R_BatchProcessPar
        Public Key As R_UploadAndProcessKey
        ''' <summary>
        ''' Holds the uploaded content as bytes, unlike R_ProcessFilePar, which gives a path.
        ''' </summary>
        Public BigObject As Byte()
        Public UserParameters As List(Of R_KeyValue)


    End Structure
End Namespace
