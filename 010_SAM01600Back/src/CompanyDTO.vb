''' <summary>
''' Carries one company's details as auto-properties with no validation or behavior, so each field
''' stays Nothing or zero until a caller sets it. Currencies, culture and the date, time and number
''' format patterns are stored as strings rather than typed values. The user count is an Integer,
''' and the logo is a raw byte array whose image format the class does not interpret.
''' </summary>
Public Class CompanyDTO
    Public Property CCOMPANY_ID As String
    Public Property CCOMPANY_NAME As String
    Public Property CSMTP_ID As String
    Public Property CADDRESS As String
    Public Property CZIP_CODE As String
    Public Property CCITY As String
    Public Property CCOUNTRY As String
    Public Property CPHONE_1 As String
    Public Property CPHONE_2 As String
    Public Property CFAX_NO As String
    Public Property CLOB_CODE As String
    Public Property CWEB_SITE As String
    Public Property CTAX_NAME As String
    Public Property CCOMPANY_STATUS As String
    Public Property INO_USERS As Integer
    Public Property CLOCAL_CURRENCY As String
    Public Property CBASE_CURRENCY As String
    Public Property OCOMPANY_LOGO As Byte()
    Public Property CREPORT_CULTURE As String
    Public Property CNUMBER_FORMAT As String
    Public Property CDATE_LONG_FORMAT As String
    Public Property CDATE_SHORT_FORMAT As String
    Public Property CTIME_LONG_FORMAT As String
    Public Property CTIME_SHORT_FORMAT As String
End Class
