<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RapidAssignment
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
        Dim GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxColumn = New R_FrontEnd.R_GridViewCheckBoxColumn()
        Dim GridViewCheckBoxSelectColumn1 As R_FrontEnd.R_GridViewCheckBoxSelectColumn = New R_FrontEnd.R_GridViewCheckBoxSelectColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtCompany = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.gvUser = New R_FrontEnd.R_RadGridView(Me.components)
        Me.conGrid = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.lblProcess = New R_FrontEnd.R_RadLabel(Me.components)
        Me.progBar = New Telerik.WinControls.UI.RadProgressBar()
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnSaveBatch = New R_FrontEnd.R_SaveBatch(Me.components)
        Me.bw = New System.ComponentModel.BackgroundWorker()
        Me.bsGvUser = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUser.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(25, 23)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.LabelBold
        Me.R_RadLabel1.R_ResourceId = "_AssignToCompany"
        Me.R_RadLabel1.Size = New System.Drawing.Size(142, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_AssignToCompany"
        '
        'txtCompany
        '
        Me.txtCompany.Enabled = False
        Me.txtCompany.Location = New System.Drawing.Point(173, 21)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.R_ConductorGridSource = Nothing
        Me.txtCompany.R_ConductorSource = Nothing
        Me.txtCompany.R_UDT = Nothing
        Me.txtCompany.Size = New System.Drawing.Size(432, 20)
        Me.txtCompany.TabIndex = 1
        '
        'gvUser
        '
        Me.gvUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gvUser.EnableFastScrolling = True
        Me.gvUser.Location = New System.Drawing.Point(12, 74)
        '
        'gvUser.MasterTemplate
        '
        Me.gvUser.MasterTemplate.AllowAddNewRow = False
        Me.gvUser.MasterTemplate.AllowDeleteRow = False
        Me.gvUser.MasterTemplate.AutoGenerateColumns = False
        Me.gvUser.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.FieldName = "_LEXIST"
        GridViewCheckBoxColumn1.HeaderText = "_LEXIST"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.MaxWidth = 100
        GridViewCheckBoxColumn1.Name = "_LEXIST"
        GridViewCheckBoxColumn1.R_ResourceId = "_LEXIST"
        GridViewCheckBoxColumn1.Width = 100
        GridViewCheckBoxSelectColumn1.EditMode = Telerik.WinControls.UI.EditMode.OnValueChange
        GridViewCheckBoxSelectColumn1.EnableHeaderCheckBox = True
        GridViewCheckBoxSelectColumn1.FieldName = "_LSELECTED"
        GridViewCheckBoxSelectColumn1.HeaderText = "_LSELECTED"
        GridViewCheckBoxSelectColumn1.IsAutoGenerated = True
        GridViewCheckBoxSelectColumn1.MaxWidth = 150
        GridViewCheckBoxSelectColumn1.Name = "_LSELECTED"
        GridViewCheckBoxSelectColumn1.R_EnableEDIT = True
        GridViewCheckBoxSelectColumn1.R_ResourceId = "_LSELECTED"
        GridViewCheckBoxSelectColumn1.Width = 150
        GridViewTextBoxColumn1.FieldName = "_CUSER_ID"
        GridViewTextBoxColumn1.HeaderText = "_CUSER_ID"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "_CUSER_ID"
        GridViewTextBoxColumn1.R_ResourceId = "_CUSER_ID"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 203
        GridViewTextBoxColumn2.FieldName = "_CUSER_NAME"
        GridViewTextBoxColumn2.HeaderText = "_CUSER_NAME"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "_CUSER_NAME"
        GridViewTextBoxColumn2.R_ResourceId = "_CUSER_NAME"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 203
        GridViewTextBoxColumn3.FieldName = "_CPOSITION"
        GridViewTextBoxColumn3.HeaderText = "_CPOSITION"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "_CPOSITION"
        GridViewTextBoxColumn3.R_ResourceId = "_CPOSITION"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 203
        GridViewTextBoxColumn4.FieldName = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn4.HeaderText = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn4.R_ResourceId = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn4.R_UDT = Nothing
        GridViewTextBoxColumn4.Width = 379
        Me.gvUser.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewCheckBoxSelectColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.gvUser.MasterTemplate.DataSource = Me.bsGvUser
        Me.gvUser.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvUser.MasterTemplate.EnableFiltering = True
        Me.gvUser.MasterTemplate.EnableGrouping = False
        Me.gvUser.MasterTemplate.ShowFilteringRow = False
        Me.gvUser.MasterTemplate.ShowGroupedColumns = True
        Me.gvUser.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvUser.Name = "gvUser"
        Me.gvUser.R_ConductorGridSource = Me.conGrid
        Me.gvUser.R_ConductorSource = Nothing
        Me.gvUser.R_DataAdded = False
        Me.gvUser.R_GridType = R_FrontEnd.R_eGridType.None
        Me.gvUser.R_NewRowText = Nothing
        Me.gvUser.ShowHeaderCellButtons = True
        Me.gvUser.Size = New System.Drawing.Size(1253, 441)
        Me.gvUser.TabIndex = 2
        Me.gvUser.Text = "R_RadGridView1"
        '
        'conGrid
        '
        Me.conGrid.R_ConductorParent = Nothing
        Me.conGrid.R_IsHeader = True
        Me.conGrid.R_RadGroupBox = Nothing
        '
        'lblProcess
        '
        Me.lblProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProcess.AutoSize = False
        Me.lblProcess.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblProcess.Location = New System.Drawing.Point(214, 542)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.LabelBold
        Me.lblProcess.R_ResourceId = Nothing
        Me.lblProcess.Size = New System.Drawing.Size(100, 18)
        Me.lblProcess.TabIndex = 13
        '
        'progBar
        '
        Me.progBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progBar.Location = New System.Drawing.Point(12, 539)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(196, 24)
        Me.progBar.TabIndex = 12
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(1155, 542)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "_Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'btnSaveBatch
        '
        Me.btnSaveBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveBatch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSaveBatch.Location = New System.Drawing.Point(1039, 542)
        Me.btnSaveBatch.Name = "btnSaveBatch"
        Me.btnSaveBatch.R_ConductorGrid = Me.conGrid
        Me.btnSaveBatch.R_ResourceId = Nothing
        Me.btnSaveBatch.Size = New System.Drawing.Size(110, 24)
        Me.btnSaveBatch.TabIndex = 14
        Me.btnSaveBatch.Text = "Save Batch"
        '
        'bsGvUser
        '
        Me.bsGvUser.DataSource = GetType(SAM01200Front.SAM01200ServiceRef.SAM01200UserDTO)
        '
        'RapidAssignment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveBatch)
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.gvUser)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.MinimumSize = New System.Drawing.Size(627, 300)
        Me.Name = "RapidAssignment"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUser.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtCompany As R_FrontEnd.R_RadTextBox
    Friend WithEvents gvUser As R_FrontEnd.R_RadGridView
    Friend WithEvents lblProcess As R_FrontEnd.R_RadLabel
    Friend WithEvents progBar As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents btnSaveBatch As R_FrontEnd.R_SaveBatch
    Friend WithEvents conGrid As R_FrontEnd.R_ConductorGrid
    Friend WithEvents bsGvUser As System.Windows.Forms.BindingSource
    Friend WithEvents bw As System.ComponentModel.BackgroundWorker
End Class
