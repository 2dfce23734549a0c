Imports R_BackEnd

''' <summary>
''' A company's exception to the general policy (GST_COMPANY_SECURITY_POLICY, one row a company):
''' the company and the fields of GST0200DTO.
''' </summary>
<Serializable()>
Public Class GST0210DTO
    Inherits R_DTOBase

    ''' <summary>
    ''' Key of the row, with one exception per company. The UPDATE and DELETE in GST0210Cls find the
    ''' row by this value.
    ''' </summary>
    Public Property CCOMPANY_ID As String
    ''' <summary>
    ''' Filled only through the join with SAM_COMPANIES in GST0210Cls's select; no INSERT or UPDATE
    ''' writes it. It stays empty when the company row is missing.
    ''' </summary>
    Public Property CCOMPANY_NAME As String
    ''' <summary>
    ''' From here down, names and types equal GST0200DTO's and the columns in
    ''' GST0210Cls.C_POLICY_COLUMNS. PolicyParameters reads each property by name, so a rename must
    ''' change all three places.
    ''' </summary>
    Public Property LMINIMUM_PASSWORD_LENGTH As Boolean
    Public Property IMINIMUM_PASSWORD_LENGTH As Integer
    Public Property LMINIMUM_PASSWORD_AGE As Boolean
    Public Property IMINIMUM_PASSWORD_AGE As Integer
    Public Property LMAXIMUM_PASSWORD_AGE As Boolean
    Public Property CMAXIMUM_PASSWORD_AGE_OPTION As String
    Public Property IMAXIMUM_PASSWORD_AGE_DAYS As Integer
    Public Property IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH As Integer
    Public Property IMAXIMUM_PASSWORD_AGE_MONTH As Integer
    Public Property CMAXIMUM_PASSWORD_AGE_MONTH_EFFECTIVE_DATE As String
    Public Property LENFORCE_PASSWORD_HISTORY As Boolean
    Public Property IENFORCE_PASSWORD_HISTORY As Integer
    Public Property LCOMPLEXITY As Boolean
    Public Property LINCLUDE_LETTER As Boolean
    Public Property LINCLUDE_UPPERCASE As Boolean
    Public Property LINCLUDE_LOWERCASE As Boolean
    Public Property LINCLUDE_NUMBER As Boolean
    Public Property LINCLUDE_SPECIAL_CHARACTER As Boolean
    Public Property LCANNOT_CONTAIN_USER_ID As Boolean
    Public Property LACCOUNT_LOCKOUT_DURATION As Boolean
    Public Property IACCOUNT_LOCKOUT_DURATION As Integer
    Public Property LACCOUNT_LOCKOUT_THRESHOLD As Boolean
    Public Property IACCOUNT_LOCKOUT_THRESHOLD As Integer
    Public Property LRESET_ACCOUNT_LOCKOUT_THRESHOLD As Boolean
    Public Property IRESET_ACCOUNT_LOCKOUT_THRESHOLD As Integer
End Class
