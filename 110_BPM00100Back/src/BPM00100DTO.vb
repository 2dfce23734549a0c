Imports R_BackEnd

''' <summary>
''' A property profile (BPM_PROPERTY) with the list filters and the save flag of BPM00100:
''' CPROPERTY_FLAG "PROPERTY" saves the profile page, "URL" the link to the core system.
''' </summary>
<Serializable()>
Public Class BPM00100DTO
    Inherits R_BackEnd.R_DTOBase
    ''' <summary>
    ''' When this is left empty, Maintain sends the session company instead.
    ''' </summary>
    Public Property CCOMPANY_ID As String
    Public Property CUSER_ID As String
    ''' <summary>
    ''' Passed as the language argument of the language combo query.
    ''' </summary>
    Public Property CLANG_ID As String
    Public Property CPROPERTY_ID As String
    Public Property CPROPERTY_NAME As String
    Public Property CADDRESS As String
    Public Property CCITY As String
    Public Property CSTATE_ID As String
    Public Property CCOUNTRY_ID As String
    ''' <summary>
    ''' Only R_Display fills this, from GSB_GEOGRAPHY; Maintain does not send it.
    ''' </summary>
    Public Property CCOUNTRY_NAME As String
    Public Property CZIP_CODE As String
    Public Property CPHONE_NO As String
    Public Property CCO_EMAIL As String
    Public Property CCOMPANY_URL As String
    Public Property CCONTACT_NAME As String
    Public Property CCONTACT_NO As String
    Public Property CCONTACT_EMAIL As String
    Public Property CCONTACT_POSITION As String
    Public Property CPROPERTY_STATUS As String
    ''' <summary>
    ''' R_Display derives this from CPROPERTY_STATUS; it is never saved.
    ''' </summary>
    Public Property CPROPERTY_STATUS_NAME As String
    ''' <summary>
    ''' Sent to the procedure as 1 or 0.
    ''' </summary>
    Public Property LLINK_TO_BIMASAKTI_CORE As Boolean
    Public Property CINTERNAL_CO_ID As String
    Public Property CINTERNAL_CO_ID_URL As String
    Public Property CPROPERTY_LANGUAGE_ID As String
    Public Property CPROPERTY_FLAG As String
    ''' <summary>
    ''' These are the filter flags of GET_PROPERTY_LIST, each sent as 1 or 0; with all three False
    ''' the list is empty.
    ''' </summary>
    Public Property LNEW As Boolean
    Public Property LACTIVE As Boolean
    Public Property LINACTIVE As Boolean
    ''' <summary>
    ''' R_Display reads these audit fields, but Maintain sends none of them.
    ''' </summary>
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As DateTime
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As DateTime
End Class
