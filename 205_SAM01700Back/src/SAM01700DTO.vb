''' <summary>
''' One access of a user to a program of the company. Streamed as XML by the data-contract
''' serializer (a plain class, so the members go by their property names, as the client reads them).
''' </summary>
Public Class SAM01700DTO
    Public Property CCOMPANY_ID As String
    Public Property CPROGRAM_ID As String
    Public Property CPROGRAM_NAME As String
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CACTION As String
    Public Property DCREATE_DATE As Date
End Class
