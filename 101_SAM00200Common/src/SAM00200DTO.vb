''' <summary>
''' A line of business (SAM_LOB) as SAM00200Service reads and saves it; CUSER_ID and DDATE
''' (yyyy-MM-dd HH:mm:ss) are the user and time of the save.
''' </summary>
<Serializable()>
Public Class SAM00200DTO
    Inherits R_BackEnd.R_DTOBase

    Public Property CLOB_CODE As String
    Public Property CLOB_NAME As String
    Public Property LACTIVE_FLAG As Boolean
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Nullable(Of Date)
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Nullable(Of Date)
    Public Property CUSER_ID As String
    Public Property DDATE As String
End Class

''' <summary>
''' A streamed row of getLOBList.
''' </summary>
<Serializable()>
Public Class SAM00200GridDTO
    Public Property CLOB_CODE As String
    Public Property CLOB_NAME As String
    Public Property LACTIVE_FLAG As Boolean
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As Nullable(Of Date)
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Nullable(Of Date)
End Class

''' <summary>
''' One sheet row of the line-of-business upload (SAM00210), the batch's BigObject.
''' </summary>
<Serializable()>
Public Class SAM00200ExcelDTO
    Public Property CLOB_CODE As String
    Public Property CLOB_NAME As String
End Class
