<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPM00100Reason
    Inherits R_FrontEnd.R_FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblReason = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtReason = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_ReturnPopUp1 = New R_FrontEnd.R_ReturnPopUp()
        Me.SuspendLayout()
        '
        'lblReason
        '
        Me.lblReason.Location = New System.Drawing.Point(20, 20)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.R_ResourceId = "_Reason"
        Me.lblReason.Size = New System.Drawing.Size(80, 18)
        Me.lblReason.Text = "_Reason"
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(106, 18)
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(280, 60)
        '
        'R_ReturnPopUp1
        '
        Me.R_ReturnPopUp1.Location = New System.Drawing.Point(166, 90)
        Me.R_ReturnPopUp1.Name = "R_ReturnPopUp1"
        Me.R_ReturnPopUp1.Size = New System.Drawing.Size(220, 28)
        '
        'BPM00100Reason
        '
        Me.ClientSize = New System.Drawing.Size(410, 132)
        Me.Controls.Add(Me.R_ReturnPopUp1)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.lblReason)
        Me.Name = "BPM00100Reason"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblReason As R_FrontEnd.R_RadLabel
    Friend WithEvents txtReason As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_ReturnPopUp1 As R_FrontEnd.R_ReturnPopUp
End Class
