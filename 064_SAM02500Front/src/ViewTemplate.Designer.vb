<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewTemplate
    Inherits R_FrontEnd.R_FormBase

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
        Me.pnlEditor = New R_FrontEnd.R_RadPanel()
        Me.btnRtnPopup = New R_FrontEnd.R_ReturnPopUp()
        CType(Me.pnlEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRtnPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlEditor
        '
        Me.pnlEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEditor.Location = New System.Drawing.Point(12, 12)
        Me.pnlEditor.Name = "pnlEditor"
        Me.pnlEditor.R_BorderStyle = R_FrontEnd.R_eBorderStyle.[Default]
        Me.pnlEditor.R_ConductorGridSource = Nothing
        Me.pnlEditor.R_ConductorSource = Nothing
        Me.pnlEditor.Size = New System.Drawing.Size(753, 456)
        Me.pnlEditor.TabIndex = 0
        '
        'btnRtnPopup
        '
        Me.btnRtnPopup.Location = New System.Drawing.Point(603, 474)
        Me.btnRtnPopup.Name = "btnRtnPopup"
        Me.btnRtnPopup.Size = New System.Drawing.Size(162, 31)
        Me.btnRtnPopup.TabIndex = 2
        '
        'ViewTemplate
        '
        Me.ClientSize = New System.Drawing.Size(777, 503)
        Me.Controls.Add(Me.btnRtnPopup)
        Me.Controls.Add(Me.pnlEditor)
        Me.MinimumSize = New System.Drawing.Size(459, 421)
        Me.Name = "ViewTemplate"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "View Template"
        CType(Me.pnlEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRtnPopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlEditor As R_FrontEnd.R_RadPanel
    Friend WithEvents btnRtnPopup As R_FrontEnd.R_ReturnPopUp
End Class
