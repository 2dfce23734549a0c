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
        Me.components = New System.ComponentModel.Container()
        Me.pnlEditor = New R_FrontEnd.R_RadPanel()
        Me.btnRtnPopup = New R_FrontEnd.R_ReturnPopUp()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtTemplateID = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        CType(Me.pnlEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRtnPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlEditor
        '
        Me.pnlEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEditor.Location = New System.Drawing.Point(12, 61)
        Me.pnlEditor.Name = "pnlEditor"
        Me.pnlEditor.R_BorderStyle = R_FrontEnd.R_eBorderStyle.Etched
        Me.pnlEditor.R_ConductorGridSource = Nothing
        Me.pnlEditor.R_ConductorSource = Nothing
        Me.pnlEditor.Size = New System.Drawing.Size(753, 407)
        Me.pnlEditor.TabIndex = 0
        '
        'btnRtnPopup
        '
        Me.btnRtnPopup.Location = New System.Drawing.Point(603, 474)
        Me.btnRtnPopup.Name = "btnRtnPopup"
        Me.btnRtnPopup.Size = New System.Drawing.Size(162, 31)
        Me.btnRtnPopup.TabIndex = 2
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(13, 13)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.CommonFont
        Me.R_RadLabel1.R_ResourceId = "_CTEMPLATE_ID"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 3
        Me.R_RadLabel1.Text = "Template ID"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(13, 37)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.CommonFont
        Me.R_RadLabel2.R_ResourceId = "_CTEMPLATE_DESC"
        Me.R_RadLabel2.Size = New System.Drawing.Size(120, 18)
        Me.R_RadLabel2.TabIndex = 4
        Me.R_RadLabel2.Text = "Template Description"
        '
        'txtTemplateID
        '
        Me.txtTemplateID.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTemplateID.Location = New System.Drawing.Point(153, 12)
        Me.txtTemplateID.Name = "txtTemplateID"
        Me.txtTemplateID.R_ConductorGridSource = Nothing
        Me.txtTemplateID.R_ConductorSource = Nothing
        Me.txtTemplateID.R_IsSingleByte = True
        Me.txtTemplateID.R_UDT = Nothing
        Me.txtTemplateID.Size = New System.Drawing.Size(120, 20)
        Me.txtTemplateID.TabIndex = 5
        '
        'txtDesc
        '
        Me.txtDesc.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDesc.Location = New System.Drawing.Point(153, 36)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.R_ConductorGridSource = Nothing
        Me.txtDesc.R_ConductorSource = Nothing
        Me.txtDesc.R_IsSingleByte = True
        Me.txtDesc.R_UDT = Nothing
        Me.txtDesc.Size = New System.Drawing.Size(257, 20)
        Me.txtDesc.TabIndex = 6
        '
        'ViewTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(777, 503)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.txtTemplateID)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.btnRtnPopup)
        Me.Controls.Add(Me.pnlEditor)
        Me.MinimumSize = New System.Drawing.Size(459, 421)
        Me.Name = "ViewTemplate"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "View Template"
        CType(Me.pnlEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRtnPopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlEditor As R_FrontEnd.R_RadPanel
    Friend WithEvents btnRtnPopup As R_FrontEnd.R_ReturnPopUp
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtTemplateID As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtDesc As R_FrontEnd.R_RadTextBox
End Class
