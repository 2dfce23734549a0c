''' <summary>
''' Holds an email's subject, body and sender as three strings, public by default as structure
''' fields.
''' </summary>
Public Structure EmailParam
    Dim cSubject As String
    Dim cBody As String
    Dim cEmailFrom As String
End Structure
