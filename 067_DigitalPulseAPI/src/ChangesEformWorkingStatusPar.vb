''' <summary>
''' Holds six strings: property, transaction code, reference date and number, working status and
''' user.
''' </summary>
Public Class ChangesEformWorkingStatusPar
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CWORKING_STATUS As String
    Public Property CUSER_ID As String
End Class
