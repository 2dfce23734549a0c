''' <summary>
''' A generated report of the user (SAM_REPORT): a row of GetReportList (without the file) or the
''' one row of GetByteFile (with OREPORT_FILE). CREPORT_PROCESS_DATE is yyyyMMdd.
''' </summary>
<Serializable()>
Public Class SAM02300DTOnon
    Public Property CREPORT_GUID As String
    Public Property CUSER_ID As String
    Public Property CPROGRAM_ID As String
    Public Property CPROGRAM_NAME As String
    Public Property CREPORT_NAME As String
    Public Property CREPORT_EXTENSION As String
    Public Property IREPORT_STATUS As Integer
    Public Property CREPORT_PROCESS_DATE As String
    Public Property OREPORT_FILE As Byte()
End Class
