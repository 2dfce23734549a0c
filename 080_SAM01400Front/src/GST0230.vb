' Clicking OK asks the business service to set the password as expired and rethrows any call
' failure.
Imports R_Common
Imports R_FrontEnd
Imports SAM01400Front.GST0230ServiceRef

Public Class GST0230
    Dim C_ServiceName As String = "SAM01400Service/GST0230Service/GST0230Service.svc"
    Private Sub rrbOk_Click(sender As Object, e As EventArgs) Handles rrbOk.Click
        Dim _client As GST0230ServiceClient
        Dim _err As R_Exception

        ' The wrapper builds a business-type client from the relative service path above.
        _client = R_ServiceClientWrapper.R_GetServiceClient(Of IGST0230Service, GST0230ServiceClient)(e_ServiceClientType.Business, C_ServiceName)
        _err = New R_Exception
        Try
            _client.sSetPasswordExpired()

        Catch ex As Exception
            _err.Add(ex)
        End Try

        ' Errors are only collected inside the Try, so this raises them to the caller.
        _err.ThrowExceptionIfErrors()
    End Sub
End Class
