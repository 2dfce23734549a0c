''' <summary>
''' The filters of the e-form inquiry as BPI00100StreamingService reads them from the streaming context.
''' </summary>
<Serializable()>
Public Class BPI00100DTO
    ''' <summary>
    ''' The property combo sends these two as the arguments of RFT_GET_USER_PROPERTY_LIST.
    ''' </summary>
    Public Property CCOMPANY_ID As String
    Public Property CUSER_ID As String
    Public Property CPROPERTY_ID As String
    Public Property LALL_EFORM As Boolean
    Public Property CTRANSACTION_CODE As String
    ''' <summary>
    ''' Sent as the period bounds only while LENABLE_EFORM_PERIOD is True; otherwise an empty string
    ''' goes in their place.
    ''' </summary>
    Public Property CPERIOD_FROM As String
    Public Property CPERIOD_TO As String
    ''' <summary>
    ''' The seven e-form status switches, then the three working status switches, fill positions 5
    ''' to 14 of RSP_BP_INQUIRY_EFORM_LIST, so their order there matters.
    ''' </summary>
    Public Property LDRAFT As Boolean
    Public Property LOPEN As Boolean
    Public Property LINPROGRESS As Boolean
    Public Property LAPPROVED As Boolean
    Public Property LCLOSED As Boolean
    Public Property LREJECTED As Boolean
    Public Property LCANCELLED As Boolean
    Public Property LWORK_OPEN As Boolean
    Public Property LWORK_INPROGRESS As Boolean
    Public Property LWORK_CLOSED As Boolean
    Public Property CLANGUAGE_ID As String
    Public Property LENABLE_EFORM_PERIOD As Boolean
End Class
