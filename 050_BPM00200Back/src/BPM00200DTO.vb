' Serializable data object, based on R_DTOBase, carrying session keys, tenant and property
' details, a document type, raw file bytes and a list of BPM00200StreamDTO rows.
Imports R_BackEnd
Imports R_Common
Imports BPM00200Common

<Serializable>
Public Class BPM00200DTO
    Inherits R_BackEnd.R_DTOBase

    Public Property CLANG_ID As String

    Public Property CUSER_ID As String

    Public Property CCOMPANY_ID As String

    Public Property CBUILDING_NAME As String

    Public Property CPROPERTY_ID As String

    Public Property CPROPERTY_NAME As String

    Public Property CTENANT_ID As String

    Public Property CTENANT_NAME As String

    Public Property CID_NO As String

    Public Property CNPWP_NO As String

    Public Property CTENANT_ADDRESS As String

    Public Property CPHONE_NO1 As String

    Public Property CPHONE_NO2 As String

    Public Property CEMAIL_ADDRESS As String

    Public Property CDOCUMENT_TYPE As String

    ''' <summary>
    ''' Typed as a byte array, so it carries binary content rather than a string.
    ''' </summary>
    Public Property OFILE_NAME As Byte()

    ''' <summary>
    ''' Starts as an empty list, so callers can add rows without first checking for null.
    ''' </summary>
    Public Property OTENANT_PROPERTY_LIST As New List(Of BPM00200StreamDTO)
End Class
