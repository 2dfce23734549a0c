''' <summary>
''' One item of a GSI00100 filter combo (group, field, user, program, action).
''' </summary>
<Serializable()>
Public Class CmbDTO
    Public Property CCODE As String
    Public Property CVALUE As String
End Class

''' <summary>
''' The filters of the audit history: comma lists and a yyyyMMdd date range from the screen, or the
''' table and key filter of one record from the screen that opens GSI00100 with a parameter.
''' </summary>
<Serializable()>
Public Class ParameterDTO
    Public Property CCOMPANY_ID As String
    Public Property CGROUP_LIST As String
    Public Property CFIELD_LIST As String
    Public Property CDATE_FROM As String
    Public Property CDATE_TO As String
    Public Property CUSER_LIST As String
    Public Property CACTION_LIST As String
    Public Property CPROGRAM_LIST As String
    Public Property CTABLE_ID As String
    Public Property CFILTER_MODE As String
    Public Property CPK_FILTER As String
End Class

''' <summary>
''' One changed field of an audited record.
''' </summary>
<Serializable()>
Public Class GSI00100DTOnon
    Public Property CRECID As String
    Public Property CCOMPANY_ID As String
    Public Property CTABLE_ID As String
    Public Property CTABLE_NAME As String
    Public Property CPROGRAM_ID As String
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CACTION_FLAG As String
    Public Property CINFO_VALUE As String
    Public Property DAUDIT_DATE As Date
    Public Property CFIELD_ID As String
    Public Property CFIELD_NAME As String
    Public Property COLD_VALUE As String
    Public Property CNEW_VALUE As String
End Class
