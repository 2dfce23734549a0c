<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPF00900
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
        Me.lblRequester = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtRequester = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.lblReference = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtReference = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.lblApprover = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtApprover = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_ReturnPopUp1 = New R_FrontEnd.R_ReturnPopUp()
        Me.SuspendLayout()
        '
        'lblRequester
        '
        Me.lblRequester.Location = New System.Drawing.Point(20, 20)
        Me.lblRequester.Name = "lblRequester"
        Me.lblRequester.R_ResourceId = "_Requester"
        Me.lblRequester.Size = New System.Drawing.Size(110, 18)
        Me.lblRequester.Text = "_Requester"
        '
        'txtRequester
        '
        Me.txtRequester.Enabled = False
        Me.txtRequester.Location = New System.Drawing.Point(136, 18)
        Me.txtRequester.Name = "txtRequester"
        Me.txtRequester.Size = New System.Drawing.Size(220, 20)
        '
        'lblReference
        '
        Me.lblReference.Location = New System.Drawing.Point(20, 46)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.R_ResourceId = "_Reference"
        Me.lblReference.Size = New System.Drawing.Size(110, 18)
        Me.lblReference.Text = "_Reference"
        '
        'txtReference
        '
        Me.txtReference.Enabled = False
        Me.txtReference.Location = New System.Drawing.Point(136, 44)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(220, 20)
        '
        'lblApprover
        '
        Me.lblApprover.Location = New System.Drawing.Point(20, 72)
        Me.lblApprover.Name = "lblApprover"
        Me.lblApprover.R_ResourceId = "_Approver"
        Me.lblApprover.Size = New System.Drawing.Size(110, 18)
        Me.lblApprover.Text = "_Approver"
        '
        'txtApprover
        '
        Me.txtApprover.Location = New System.Drawing.Point(136, 70)
        Me.txtApprover.Name = "txtApprover"
        Me.txtApprover.Size = New System.Drawing.Size(220, 20)
        '
        'R_ReturnPopUp1
        '
        Me.R_ReturnPopUp1.Location = New System.Drawing.Point(136, 104)
        Me.R_ReturnPopUp1.Name = "R_ReturnPopUp1"
        Me.R_ReturnPopUp1.Size = New System.Drawing.Size(220, 28)
        '
        'BPF00900
        '
        Me.ClientSize = New System.Drawing.Size(380, 146)
        Me.Controls.Add(Me.R_ReturnPopUp1)
        Me.Controls.Add(Me.txtApprover)
        Me.Controls.Add(Me.lblApprover)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.lblReference)
        Me.Controls.Add(Me.txtRequester)
        Me.Controls.Add(Me.lblRequester)
        Me.Name = "BPF00900"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblRequester As R_FrontEnd.R_RadLabel
    Friend WithEvents txtRequester As R_FrontEnd.R_RadTextBox
    Friend WithEvents lblReference As R_FrontEnd.R_RadLabel
    Friend WithEvents txtReference As R_FrontEnd.R_RadTextBox
    Friend WithEvents lblApprover As R_FrontEnd.R_RadLabel
    Friend WithEvents txtApprover As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_ReturnPopUp1 As R_FrontEnd.R_ReturnPopUp
End Class
