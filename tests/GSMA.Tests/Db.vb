Imports MySqlConnector

''' <summary>
''' Direct access to the database of App.config (BIMASAKTI, loaded by db/load.sh) for the rows the
''' tests set up and check; every row of the tests belongs to property TGS or ids starting with T.
''' </summary>
Public Module Db
    Private Function Command(pcQuery As String) As MySqlCommand
        Dim loConn As New MySqlConnection("Server=127.0.0.1;Database=BIMASAKTI;User ID=bimasakti;Password=" &
                                          If(Environment.GetEnvironmentVariable("DB_PASSWORD"), "bimasakti_local"))
        loConn.Open()
        Return New MySqlCommand(pcQuery, loConn)
    End Function

    Public Sub Execute(pcQuery As String)
        Using loCmd = Command(pcQuery)
            loCmd.ExecuteNonQuery()
            loCmd.Connection.Dispose()
        End Using
    End Sub

    Public Function Scalar(pcQuery As String) As Object
        Using loCmd = Command(pcQuery)
            Scalar = loCmd.ExecuteScalar()
            loCmd.Connection.Dispose()
        End Using
    End Function

    Public Function Message(poAction As Action) As String
        Return Assert.Throws(Of R_Exception)(poAction).ErrorList.First().ErrDescp
    End Function
End Module
