' Defines the serializable data that the email engine contract carries. A company, user and GUID
' key pairs each byte part with a sequence number. The message holds sender, recipients, subject,
' body and an HTML flag. The front request lists files by local path, while the command sent to
' the service lists them by key instead and adds an SMTP type.
Namespace R_Common
    <Serializable()>
    Public Structure R_EmailEngineKey
        Public COMPANY_ID As String
        Public USER_ID As String
        Public KEY_GUID As String
    End Structure

    <Serializable()>
    Public Structure R_EmailEngineDataPar
        Public Key As R_EmailEngineKey
        ''' <summary>
        ''' Distinguishes the separate parts sent under the same key.
        ''' </summary>
        Public SEQ_NO As Integer
        Public DATA As Byte()
    End Structure
    <Serializable()>
    Public Structure R_EmailEngineMessage
        Public EMAIL_FROM As String
        ''' <summary>
        ''' Each recipient field is a single string, so several addresses have to share it.
        ''' </summary>
        Public EMAIL_TO As String
        Public EMAIL_CC As String
        Public EMAIL_BCC As String
        Public EMAIL_SUBJECT As String
        Public EMAIL_BODY As String
        Public FLAG_HTML As Boolean
    End Structure

    <Serializable()>
    Public Structure R_EmailEngineFrontFile
        Public FileId As String
        Public FileName As String
        Public FileExtension As String
        Public FilePath As String
    End Structure

    <Serializable()>
    Public Structure R_EmailEngineBackFile
        Public FileId As String
        Public FileName As String
        Public FileExtension As String
        ''' <summary>
        ''' Replaces the front file's path with the email job key.
        ''' </summary>
        Public Key As R_EmailEngineKey
    End Structure

    <Serializable()>
    Public Structure R_EmailEngineFrontPar
        Public COMPANY_ID As String
        Public USER_ID As String
        Public PROGRAM_ID As String
        Public Message As R_EmailEngineMessage
        Public Attachments As List(Of R_EmailEngineFrontFile)
        Public Embeddeds As List(Of R_EmailEngineFrontFile)
    End Structure
    <Serializable()>
    Public Structure R_EmailEngineCommandPar
        Public COMPANY_ID As String
        ''' <summary>
        ''' Blank sends through the company's own SMTP account.
        ''' </summary>
        Public CSMTP_TYPE_ID As String
        Public USER_ID As String
        Public PROGRAM_ID As String
        Public Message As R_EmailEngineMessage
        Public Attachments As List(Of R_EmailEngineBackFile)
        Public Embeddeds As List(Of R_EmailEngineBackFile)
    End Structure
End Namespace
