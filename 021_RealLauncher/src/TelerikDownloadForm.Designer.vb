<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TelerikDownloadForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bwDownload = New System.ComponentModel.BackgroundWorker()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.progBar = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'bwDownload
        '
        Me.bwDownload.WorkerReportsProgress = True
        Me.bwDownload.WorkerSupportsCancellation = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(12, 339)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 16)
        Me.lblStatus.TabIndex = 0
        '
        'progBar
        '
        Me.progBar.Location = New System.Drawing.Point(12, 360)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(618, 10)
        Me.progBar.TabIndex = 1
        '
        'TelerikDownloadForm
        '
        Me.ClientSize = New System.Drawing.Size(642, 382)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.lblStatus)
        Me.Name = "TelerikDownloadForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bwDownload As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents progBar As System.Windows.Forms.ProgressBar

End Class
