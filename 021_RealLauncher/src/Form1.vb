''' <summary>
''' The small window shown while the files download; setLabel shows the number of the file being
''' fetched and may be called from any thread.
''' </summary>
Public Class Form1
    Inherits Form

    Private ReadOnly lblFile As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Text = "Download"
        ClientSize = New Size(260, 60)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ControlBox = False
        Controls.Add(lblFile)
    End Sub

    Public Sub setLabel(pcText As String)
        If InvokeRequired Then
            BeginInvoke(New MethodInvoker(Sub() setLabel(pcText)))
        Else
            lblFile.Text = "File " & pcText
        End If
    End Sub
End Class
