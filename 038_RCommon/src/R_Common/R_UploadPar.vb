' Serializable upload request: company, user, file metadata, file path, target class name, an
' untyped Object payload and key-value user parameters.
Namespace R_Common

    <Serializable()>
    Public Structure R_UploadPar
        Public COMPANY_ID As String
        Public USER_ID As String
        Public File As R_File

        Public FilePath As String

        ''' <summary>
        ''' Bizz process - saat ini dianggap kosong
        ''' </summary>
        Public ClassName As String
        Public BigObject As Object

        Public UserParameters As List(Of R_KeyValue)

    End Structure
End Namespace
