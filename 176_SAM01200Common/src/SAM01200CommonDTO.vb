''' <summary>
''' A user read from the MultipleUser Excel file; LFLAG marks a user who exists already, CEMAIL_ID the
''' queued password e-mail whose {2} the batch fills with the new password.
''' </summary>
<Serializable()>
Public Class BatchUserDTO
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CPOSITION As String
    Public Property CEMAIL_ADDRESS As String
    Public Property CCULTURE_ID As String
    Public Property LFLAG As Boolean
    Public Property CEMAIL_ID As String
End Class

''' <summary>
''' A user whose assignment to the company changes: LSELECTED is the new state, LEXIST the old one.
''' </summary>
<Serializable()>
Public Class BatchAssignmentDTO
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CEMAIL_ADDRESS As String
    Public Property LEXIST As Boolean
    Public Property LSELECTED As Boolean
    Public Property CEMAIL_ID As String
End Class

''' <summary>
''' A streamed user; LEXIST tells whether the user is assigned to the company of the streaming context.
''' </summary>
<Serializable()>
Public Class SAM01200UserDTOnon
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CPOSITION As String
    Public Property CEMAIL_ADDRESS As String
    Public Property LEXIST As Boolean
End Class
