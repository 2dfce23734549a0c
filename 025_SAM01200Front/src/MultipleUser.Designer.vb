<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MultipleUser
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
        Dim GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxSelectColumn = New R_FrontEnd.R_GridViewCheckBoxSelectColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn19 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.groupFilePath = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.btnTemplate = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnLoad = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnBrowse = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtPath = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbOverwrite = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.gvUser = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvUser = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGrid = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.opfd = New System.Windows.Forms.OpenFileDialog()
        Me.svfd = New System.Windows.Forms.SaveFileDialog()
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnSaveBatch = New R_FrontEnd.R_SaveBatch(Me.components)
        Me.bw = New System.ComponentModel.BackgroundWorker()
        Me.progBar = New Telerik.WinControls.UI.RadProgressBar()
        Me.lblProcess = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.groupFilePath, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupFilePath.SuspendLayout()
        CType(Me.btnTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUser.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupFilePath
        '
        Me.groupFilePath.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.groupFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupFilePath.Controls.Add(Me.btnTemplate)
        Me.groupFilePath.Controls.Add(Me.btnLoad)
        Me.groupFilePath.Controls.Add(Me.btnBrowse)
        Me.groupFilePath.Controls.Add(Me.txtPath)
        Me.groupFilePath.Controls.Add(Me.R_RadLabel1)
        Me.groupFilePath.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.groupFilePath.HeaderText = ""
        Me.groupFilePath.Location = New System.Drawing.Point(12, 12)
        Me.groupFilePath.Name = "groupFilePath"
        Me.groupFilePath.R_ConductorGridSource = Nothing
        Me.groupFilePath.R_ConductorSource = Nothing
        Me.groupFilePath.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.groupFilePath.R_ResourceId = Nothing
        Me.groupFilePath.Size = New System.Drawing.Size(1253, 46)
        Me.groupFilePath.TabIndex = 2
        '
        'btnTemplate
        '
        Me.btnTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTemplate.Location = New System.Drawing.Point(1156, 10)
        Me.btnTemplate.Name = "btnTemplate"
        Me.btnTemplate.R_ConductorGridSource = Nothing
        Me.btnTemplate.R_ConductorSource = Nothing
        Me.btnTemplate.R_DescriptionId = Nothing
        Me.btnTemplate.R_ResourceId = "_Template"
        Me.btnTemplate.Size = New System.Drawing.Size(92, 24)
        Me.btnTemplate.TabIndex = 14
        Me.btnTemplate.Text = "Template"
        '
        'btnLoad
        '
        Me.btnLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoad.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnLoad.Location = New System.Drawing.Point(1092, 10)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.R_ConductorGridSource = Nothing
        Me.btnLoad.R_ConductorSource = Nothing
        Me.btnLoad.R_DescriptionId = Nothing
        Me.btnLoad.R_ResourceId = "_Load"
        Me.btnLoad.Size = New System.Drawing.Size(58, 24)
        Me.btnLoad.TabIndex = 3
        Me.btnLoad.Text = "Load"
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnBrowse.Location = New System.Drawing.Point(1057, 10)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.R_ConductorGridSource = Nothing
        Me.btnBrowse.R_ConductorSource = Nothing
        Me.btnBrowse.R_DescriptionId = Nothing
        Me.btnBrowse.R_ResourceId = Nothing
        Me.btnBrowse.Size = New System.Drawing.Size(27, 24)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "..."
        '
        'txtPath
        '
        Me.txtPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPath.Location = New System.Drawing.Point(113, 12)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.R_ConductorGridSource = Nothing
        Me.txtPath.R_ConductorSource = Nothing
        Me.txtPath.R_UDT = Nothing
        Me.txtPath.Size = New System.Drawing.Size(938, 20)
        Me.txtPath.TabIndex = 1
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(7, 13)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel1.R_ResourceId = "_Source"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "Source File (Excel)"
        '
        'cbOverwrite
        '
        Me.cbOverwrite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbOverwrite.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbOverwrite.Location = New System.Drawing.Point(19, 550)
        Me.cbOverwrite.Name = "cbOverwrite"
        Me.cbOverwrite.R_ConductorGridSource = Nothing
        Me.cbOverwrite.R_ConductorSource = Nothing
        Me.cbOverwrite.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.cbOverwrite.R_ResourceId = "_Overwrite"
        Me.cbOverwrite.Size = New System.Drawing.Size(172, 18)
        Me.cbOverwrite.TabIndex = 10
        Me.cbOverwrite.Text = "Overwrite the existing records"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(19, 526)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel2.R_ResourceId = "_Note"
        Me.R_RadLabel2.Size = New System.Drawing.Size(297, 18)
        Me.R_RadLabel2.TabIndex = 11
        Me.R_RadLabel2.Text = "Note: Red color indicate the Currency record already exist"
        '
        'gvUser
        '
        Me.gvUser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvUser.EnableFastScrolling = True
        Me.gvUser.Location = New System.Drawing.Point(12, 77)
        '
        'gvUser.MasterTemplate
        '
        Me.gvUser.MasterTemplate.AutoGenerateColumns = False
        Me.gvUser.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.EditMode = Telerik.WinControls.UI.EditMode.OnValueChange
        GridViewCheckBoxColumn1.EnableHeaderCheckBox = True
        GridViewCheckBoxColumn1.FieldName = "LFLAG"
        GridViewCheckBoxColumn1.HeaderText = "LFLAG"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.MaxWidth = 150
        GridViewCheckBoxColumn1.Name = "LFLAG"
        GridViewCheckBoxColumn1.R_EnableEDIT = True
        GridViewCheckBoxColumn1.R_ResourceId = "_LSELECTED"
        GridViewCheckBoxColumn1.Width = 150
        GridViewTextBoxColumn1.FieldName = "CUSER_ID"
        GridViewTextBoxColumn1.HeaderText = "CUSER_ID"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "CUSER_ID"
        GridViewTextBoxColumn1.R_IsSingleByte = True
        GridViewTextBoxColumn1.R_ResourceId = "_CUSER_ID"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 237
        GridViewTextBoxColumn2.FieldName = "CUSER_NAME"
        GridViewTextBoxColumn2.HeaderText = "CUSER_NAME"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "CUSER_NAME"
        GridViewTextBoxColumn2.R_ResourceId = "_CUSER_NAME"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 237
        GridViewTextBoxColumn3.FieldName = "CPOSITION"
        GridViewTextBoxColumn3.HeaderText = "CPOSITION"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "CPOSITION"
        GridViewTextBoxColumn3.R_IsSingleByte = True
        GridViewTextBoxColumn3.R_ResourceId = "_CPOSITION"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 237
        GridViewTextBoxColumn4.FieldName = "CEMAIL_ADDRESS"
        GridViewTextBoxColumn4.HeaderText = "CEMAIL_ADDRESS"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "CEMAIL_ADDRESS"
        GridViewTextBoxColumn4.R_ResourceId = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn4.R_UDT = Nothing
        GridViewTextBoxColumn4.Width = 237
        GridViewTextBoxColumn19.FieldName = "CCULTURE_ID"
        GridViewTextBoxColumn19.HeaderText = "CCULTURE_ID"
        GridViewTextBoxColumn19.Name = "CCULTURE_ID"
        GridViewTextBoxColumn19.R_IsSingleByte = True
        GridViewTextBoxColumn19.R_ResourceId = "_CCULTURE_ID"
        GridViewTextBoxColumn19.R_UDT = Nothing
        GridViewTextBoxColumn19.Width = 135
        Me.gvUser.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {CType(GridViewCheckBoxColumn1, Telerik.WinControls.UI.GridViewDataColumn), CType(GridViewTextBoxColumn1, Telerik.WinControls.UI.GridViewDataColumn), CType(GridViewTextBoxColumn2, Telerik.WinControls.UI.GridViewDataColumn), CType(GridViewTextBoxColumn3, Telerik.WinControls.UI.GridViewDataColumn), CType(GridViewTextBoxColumn4, Telerik.WinControls.UI.GridViewDataColumn), CType(GridViewTextBoxColumn19, Telerik.WinControls.UI.GridViewDataColumn)})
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
        Me.gvUser.R_GridType = R_FrontEnd.R_eGridType.Normal
        Me.gvUser.R_NewRowText = Nothing
        Me.gvUser.ShowHeaderCellButtons = True
        Me.gvUser.Size = New System.Drawing.Size(1248, 443)
        Me.gvUser.TabIndex = 12
        Me.gvUser.Text = "R_RadGridView1"
        '
        'bsGvUser
        '
        Me.bsGvUser.DataSource = GetType(SAM01200Common.BatchUserDTO)
        '
        'conGrid
        '
        Me.conGrid.R_ConductorParent = Nothing
        Me.conGrid.R_IsHeader = True
        Me.conGrid.R_RadGroupBox = Nothing
        '
        'opfd
        '
        Me.opfd.FileName = "OpenFileDialog1"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(1150, 539)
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
        Me.btnSaveBatch.Location = New System.Drawing.Point(1034, 539)
        Me.btnSaveBatch.Name = "btnSaveBatch"
        Me.btnSaveBatch.R_ConductorGrid = Me.conGrid
        Me.btnSaveBatch.R_ResourceId = Nothing
        Me.btnSaveBatch.Size = New System.Drawing.Size(110, 24)
        Me.btnSaveBatch.TabIndex = 14
        Me.btnSaveBatch.Text = "Save Batch"
        '
        'bw
        '
        '
        'progBar
        '
        Me.progBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progBar.Location = New System.Drawing.Point(216, 550)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(196, 24)
        Me.progBar.TabIndex = 16
        '
        'lblProcess
        '
        Me.lblProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProcess.AutoSize = False
        Me.lblProcess.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblProcess.Location = New System.Drawing.Point(418, 555)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.lblProcess.R_ResourceId = Nothing
        Me.lblProcess.Size = New System.Drawing.Size(100, 18)
        Me.lblProcess.TabIndex = 17
        '
        'MultipleUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gvUser)
        Me.Controls.Add(Me.btnSaveBatch)
        Me.Controls.Add(Me.cbOverwrite)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.groupFilePath)
        Me.MinimumSize = New System.Drawing.Size(783, 400)
        Me.Name = "MultipleUser"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.groupFilePath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupFilePath.ResumeLayout(False)
        Me.groupFilePath.PerformLayout()
        CType(Me.btnTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUser.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents groupFilePath As R_FrontEnd.R_RadGroupBox
    Friend WithEvents btnTemplate As R_FrontEnd.R_RadButton
    Friend WithEvents btnLoad As R_FrontEnd.R_RadButton
    Friend WithEvents btnBrowse As R_FrontEnd.R_RadButton
    Friend WithEvents txtPath As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbOverwrite As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsGvUser As System.Windows.Forms.BindingSource
    Friend WithEvents gvUser As R_FrontEnd.R_RadGridView
    Friend WithEvents conGrid As R_FrontEnd.R_ConductorGrid
    Friend WithEvents opfd As OpenFileDialog
    Friend WithEvents svfd As SaveFileDialog
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents btnSaveBatch As R_FrontEnd.R_SaveBatch
    Friend WithEvents bw As System.ComponentModel.BackgroundWorker
    Friend WithEvents progBar As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents lblProcess As R_FrontEnd.R_RadLabel
End Class
