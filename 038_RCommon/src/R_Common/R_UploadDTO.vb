Namespace R_Common

    ''' <summary>
    ''' Selects which of R_IAttachFile, R_IProcessFile or R_IBatchProcess the server runs for a
    ''' command.
    ''' </summary>
    Public Enum eUploadType
        AttachFile
        Attachment = AttachFile
        ProcessFile
        BatchProcess
    End Enum

    ''' <summary>
    ''' Shared by upload, processing, monitoring and error calls; KEY_GUID must stay the same for
    ''' one upload.
    ''' </summary>
    <Serializable()>
    Public Structure R_UploadAndProcessKey
        Public COMPANY_ID As String
        Public USER_ID As String
        Public KEY_GUID As String
    End Structure


    ''' <summary>
    ''' Initial Upload Data
    ''' </summary>
    <Serializable()>
    Public Structure R_UploadData
        Public Key As R_UploadAndProcessKey
        ''' <summary>
        ''' SEQ_NO numbers each DATA part when a file is sent over several calls.
        ''' </summary>
        Public SEQ_NO As Integer
        Public DATA As Byte()
    End Structure

    ''' <summary>
    ''' Command - Berisi perintah - perintah baik yang dipergunakan dari front dan back side pada saat process berjalan
    ''' Command disini merupakan DTO (Data Transfer Object) yang dipergunakan untuk Upload, Attach file,
    ''' Process File maupun Batch Process,    
    ''' </summary>
    <Serializable()>
    Public Structure R_UploadCommand
        Public Key As R_UploadAndProcessKey
        ''' <summary>
        ''' File dikirim dari front ( client side )
        ''' </summary>
        Public File As R_File


        ''' <summary>
        ''' Left unset, this is AttachFile, the enum value 0.
        ''' </summary>
        Public UploadType As eUploadType
        ''' <summary>
        ''' Nama dari class Biz dimana akan mengeksekusi fungsi R_AttachFile, R_ProcessFile, R_Batch (terdapat di back side)
        ''' </summary>
        Public ClassName As String
        ''' <summary>
        ''' Parameter - parameter yang akan diinfuskan pada saat business side bekerja
        ''' </summary>
        Public UserParameters As List(Of R_KeyValue)
    End Structure

    ''' <summary>
    ''' Interface - interface ini merupakan interface yang harus diimplementasikan (business side - server )
    ''' oleh user apabila menggunakan attch file
    ''' </summary>
    Public Interface R_IAttachFile
        ''' <summary>
        ''' Called for AttachFile uploads, with the content in R_AttachFilePar.BigObject.
        ''' </summary>
        Sub R_AttachFile(poAttachFile As R_AttachFilePar)
    End Interface

End Namespace
