<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SAM01400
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
        Me.rrcbChooseCompanyAtLoginPage = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rcSystemParameter = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsSystemParameter = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.rrrbNone = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rrrbByCompany = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rrrbByUser = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.R_Save1 = New R_FrontEnd.R_Save(Me.components)
        Me.R_Edit1 = New R_FrontEnd.R_Edit(Me.components)
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel(Me.components)
        Me.preDock = New R_FrontEnd.R_PredefinedDock(Me.components)
        Me.lblNote = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.rrcbChooseCompanyAtLoginPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rcSystemParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsSystemParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.rrrbNone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrrbByCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrrbByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rrcbChooseCompanyAtLoginPage
        '
        Me.rrcbChooseCompanyAtLoginPage.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbChooseCompanyAtLoginPage.Location = New System.Drawing.Point(12, 33)
        Me.rrcbChooseCompanyAtLoginPage.Name = "rrcbChooseCompanyAtLoginPage"
        Me.rrcbChooseCompanyAtLoginPage.R_ConductorGridSource = Nothing
        Me.rrcbChooseCompanyAtLoginPage.R_ConductorSource = Me.rcSystemParameter
        Me.rrcbChooseCompanyAtLoginPage.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Medium
        Me.rrcbChooseCompanyAtLoginPage.R_ResourceId = "_lChooseCompany"
        Me.rrcbChooseCompanyAtLoginPage.Size = New System.Drawing.Size(109, 18)
        Me.rrcbChooseCompanyAtLoginPage.TabIndex = 0
        Me.rrcbChooseCompanyAtLoginPage.Text = "Choose company "
        '
        'rcSystemParameter
        '
        Me.rcSystemParameter.R_BindingSource = Me.bsSystemParameter
        Me.rcSystemParameter.R_ConductorParent = Nothing
        Me.rcSystemParameter.R_IsHeader = True
        Me.rcSystemParameter.R_RadGroupBox = Nothing
        '
        'bsSystemParameter
        '
        Me.bsSystemParameter.DataSource = GetType(SAM01400Front.GST0100ServiceRef.SAM01400DTO)
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.rrrbNone)
        Me.R_RadGroupBox1.Controls.Add(Me.rrrbByCompany)
        Me.R_RadGroupBox1.Controls.Add(Me.rrrbByUser)
        Me.R_RadGroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox1.HeaderText = "Security and account policy"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(12, 57)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_GroupBox"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(609, 96)
        Me.R_RadGroupBox1.TabIndex = 2
        Me.R_RadGroupBox1.Text = "Security and account policy"
        '
        'rrrbNone
        '
        Me.rrrbNone.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rrrbNone.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrrbNone.Location = New System.Drawing.Point(5, 21)
        Me.rrrbNone.Name = "rrrbNone"
        Me.rrrbNone.R_ConductorGridSource = Nothing
        Me.rrrbNone.R_ConductorSource = Me.rcSystemParameter
        Me.rrrbNone.R_EnableADD = True
        Me.rrrbNone.R_EnableEDIT = True
        Me.rrrbNone.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Medium
        Me.rrrbNone.R_ResourceId = "_None"
        Me.rrrbNone.Size = New System.Drawing.Size(48, 18)
        Me.rrrbNone.TabIndex = 1
        Me.rrrbNone.Text = "None"
        Me.rrrbNone.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'rrrbByCompany
        '
        Me.rrrbByCompany.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrrbByCompany.Location = New System.Drawing.Point(5, 69)
        Me.rrrbByCompany.Name = "rrrbByCompany"
        Me.rrrbByCompany.R_ConductorGridSource = Nothing
        Me.rrrbByCompany.R_ConductorSource = Me.rcSystemParameter
        Me.rrrbByCompany.R_EnableADD = True
        Me.rrrbByCompany.R_EnableEDIT = True
        Me.rrrbByCompany.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Medium
        Me.rrrbByCompany.R_ResourceId = "_ByCompany"
        Me.rrrbByCompany.Size = New System.Drawing.Size(82, 18)
        Me.rrrbByCompany.TabIndex = 1
        Me.rrrbByCompany.TabStop = False
        Me.rrrbByCompany.Text = "By company"
        '
        'rrrbByUser
        '
        Me.rrrbByUser.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrrbByUser.Location = New System.Drawing.Point(5, 45)
        Me.rrrbByUser.Name = "rrrbByUser"
        Me.rrrbByUser.R_ConductorGridSource = Nothing
        Me.rrrbByUser.R_ConductorSource = Me.rcSystemParameter
        Me.rrrbByUser.R_EnableADD = True
        Me.rrrbByUser.R_EnableEDIT = True
        Me.rrrbByUser.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Medium
        Me.rrrbByUser.R_ResourceId = "_ByUser"
        Me.rrrbByUser.Size = New System.Drawing.Size(57, 18)
        Me.rrrbByUser.TabIndex = 0
        Me.rrrbByUser.TabStop = False
        Me.rrrbByUser.Text = "By user"
        '
        'R_Save1
        '
        Me.R_Save1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Save1.Location = New System.Drawing.Point(12, 159)
        Me.R_Save1.Name = "R_Save1"
        Me.R_Save1.R_ConductorSource = Me.rcSystemParameter
        Me.R_Save1.R_ResourceId = Nothing
        Me.R_Save1.Size = New System.Drawing.Size(110, 24)
        Me.R_Save1.TabIndex = 3
        Me.R_Save1.Text = "&Save"
        '
        'R_Edit1
        '
        Me.R_Edit1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Edit1.Location = New System.Drawing.Point(12, 3)
        Me.R_Edit1.Name = "R_Edit1"
        Me.R_Edit1.R_ConductorSource = Me.rcSystemParameter
        Me.R_Edit1.R_ResourceId = Nothing
        Me.R_Edit1.Size = New System.Drawing.Size(110, 24)
        Me.R_Edit1.TabIndex = 4
        Me.R_Edit1.Text = "&Edit"
        '
        'R_Cancel1
        '
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(128, 159)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.rcSystemParameter
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(110, 24)
        Me.R_Cancel1.TabIndex = 5
        Me.R_Cancel1.Text = "&Cancel"
        '
        'preDock
        '
        Me.preDock.R_ConductorGridSource = Nothing
        Me.preDock.R_ConductorSource = Me.rcSystemParameter
        Me.preDock.R_CopyAccess = True
        Me.preDock.R_DockIndex = 0
        Me.preDock.R_HeaderTitle = ""
        '
        'lblNote
        '
        Me.lblNote.AutoSize = False
        Me.lblNote.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblNote.Location = New System.Drawing.Point(246, 33)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Medium
        Me.lblNote.R_ResourceId = Nothing
        Me.lblNote.Size = New System.Drawing.Size(375, 18)
        Me.lblNote.TabIndex = 6
        '
        'SAM01400
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.R_Cancel1)
        Me.Controls.Add(Me.R_Edit1)
        Me.Controls.Add(Me.R_Save1)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.rrcbChooseCompanyAtLoginPage)
        Me.Name = "SAM01400"
        Me.R_FindWithLock = True
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "System Parameter"
        CType(Me.rrcbChooseCompanyAtLoginPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rcSystemParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsSystemParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.rrrbNone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrrbByCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrrbByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rrcbChooseCompanyAtLoginPage As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents rrrbByCompany As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rrrbByUser As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rcSystemParameter As R_FrontEnd.R_Conductor
    Friend WithEvents rrrbNone As R_FrontEnd.R_RadRadioButton
    Friend WithEvents R_Save1 As R_FrontEnd.R_Save
    Friend WithEvents R_Edit1 As R_FrontEnd.R_Edit
    Friend WithEvents bsSystemParameter As System.Windows.Forms.BindingSource
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents preDock As R_FrontEnd.R_PredefinedDock
    Friend WithEvents lblNote As R_FrontEnd.R_RadLabel

End Class
