''' <summary>
''' Serializable bundle of an integer instance mode, a connection string, the company ID and name,
''' and a database name and password, with no validation.
''' </summary>
<Serializable()>
Public Class ParameterDTO

    Public Property InstanceMode As Integer
    Public Property ConnectionString As String
    Public Property CompanyID As String
    Public Property CompanyName As String
    Public Property DatabaseName As String
    Public Property DatabasePassword As String

End Class
