''' <summary>
''' Carries string filters plus an integer page number and rows-per-page count for a paged list
''' request.
''' </summary>
Public Class GetEformListPar
    Public Property CPROPERTY_ID As String
    Public Property CTENANT_ID As String
    Public Property CWORKING_STATUS As String
    Public Property CPROGRAM_ID As String
    ''' <summary>
    ''' Integer paging values default to zero when left unassigned, while unset string filters stay
    ''' Nothing.
    ''' </summary>
    Public Property IPAGE_NO As Integer
    Public Property IROW_PER_PAGE As Integer
End Class
