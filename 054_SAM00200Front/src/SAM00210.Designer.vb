<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SAM00210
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
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.btnTemplate = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnLoad = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnBrowse = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtPath = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.gvLOB = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvLOB = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGridLOB = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.lblProcess = New R_FrontEnd.R_RadLabel(Me.components)
        Me.progBar = New Telerik.WinControls.UI.RadProgressBar()
        Me.cbOverwrite = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnSaveBatch = New R_FrontEnd.R_SaveBatch(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.opfd = New System.Windows.Forms.OpenFileDialog()
        Me.bw = New System.ComponentModel.BackgroundWorker()
        Me.svfd = New System.Windows.Forms.SaveFileDialog()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.btnTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLOB.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvLOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGridLOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R_RadGroupBox1.Controls.Add(Me.btnTemplate)
        Me.R_RadGroupBox1.Controls.Add(Me.btnLoad)
        Me.R_RadGroupBox1.Controls.Add(Me.btnBrowse)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPath)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox1.HeaderText = ""
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(13, 12)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadGroupBox1.R_ResourceId = Nothing
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(1109, 46)
        Me.R_RadGroupBox1.TabIndex = 1
        '
        'btnTemplate
        '
        Me.btnTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTemplate.Location = New System.Drawing.Point(999, 10)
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
        Me.btnLoad.Location = New System.Drawing.Point(935, 10)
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
        Me.btnBrowse.Location = New System.Drawing.Point(900, 10)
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
        Me.txtPath.Size = New System.Drawing.Size(781, 20)
        Me.txtPath.TabIndex = 1
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(7, 13)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel1.R_ResourceId = "_Source"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "Source File (Excel)"
        '
        'gvLOB
        '
        Me.gvLOB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvLOB.EnableFastScrolling = True
        Me.gvLOB.Location = New System.Drawing.Point(13, 64)
        '
        'gvLOB
        '
        Me.gvLOB.MasterTemplate.AutoGenerateColumns = False
        Me.gvLOB.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.FieldName = "LFLAG"
        GridViewCheckBoxColumn1.HeaderText = "LFLAG"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.IsVisible = False
        GridViewCheckBoxColumn1.Name = "LFLAG"
        GridViewCheckBoxColumn1.R_ResourceId = Nothing
        GridViewCheckBoxColumn1.Width = 261
        GridViewTextBoxColumn1.FieldName = "CLOB_CODE"
        GridViewTextBoxColumn1.HeaderText = "CLOB_CODE"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "CLOB_CODE"
        GridViewTextBoxColumn1.R_EnableADD = True
        GridViewTextBoxColumn1.R_EnableEDIT = True
        GridViewTextBoxColumn1.R_IsSingleByte = True
        GridViewTextBoxColumn1.R_ResourceId = "_CLOB_CODE"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 545
        GridViewTextBoxColumn2.FieldName = "CLOB_NAME"
        GridViewTextBoxColumn2.HeaderText = "CLOB_NAME"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "CLOB_NAME"
        GridViewTextBoxColumn2.R_EnableADD = True
        GridViewTextBoxColumn2.R_EnableEDIT = True
        GridViewTextBoxColumn2.R_ResourceId = "_CLOB_NAME"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 545
        Me.gvLOB.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.gvLOB.MasterTemplate.DataSource = Me.bsGvLOB
        Me.gvLOB.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvLOB.MasterTemplate.EnableFiltering = True
        Me.gvLOB.MasterTemplate.EnableGrouping = False
        Me.gvLOB.MasterTemplate.ShowFilteringRow = False
        Me.gvLOB.MasterTemplate.ShowGroupedColumns = True
        Me.gvLOB.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvLOB.Name = "gvLOB"
        Me.gvLOB.R_ConductorGridSource = Me.conGridLOB
        Me.gvLOB.R_ConductorSource = Nothing
        Me.gvLOB.R_DataAdded = False
        Me.gvLOB.R_GridType = R_FrontEnd.R_eGridType.Regular
        Me.gvLOB.R_NewRowText = Nothing
        Me.gvLOB.ShowHeaderCellButtons = True
        Me.gvLOB.Size = New System.Drawing.Size(1109, 409)
        Me.gvLOB.TabIndex = 2
        Me.gvLOB.Text = "R_RadGridView1"
        '
        'bsGvLOB
        '
        Me.bsGvLOB.DataSource = GetType(SAM00200Common.SAM00200ExcelDTO)
        '
        'conGridLOB
        '
        Me.conGridLOB.R_ConductorParent = Nothing
        Me.conGridLOB.R_IsHeader = True
        Me.conGridLOB.R_RadGroupBox = Nothing
        '
        'lblProcess
        '
        Me.lblProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProcess.AutoSize = False
        Me.lblProcess.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblProcess.Location = New System.Drawing.Point(434, 506)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.lblProcess.R_ResourceId = Nothing
        Me.lblProcess.Size = New System.Drawing.Size(100, 18)
        Me.lblProcess.TabIndex = 11
        '
        'progBar
        '
        Me.progBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progBar.Location = New System.Drawing.Point(232, 503)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(196, 24)
        Me.progBar.TabIndex = 10
        Me.progBar.Visible = False
        '
        'cbOverwrite
        '
        Me.cbOverwrite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbOverwrite.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbOverwrite.Location = New System.Drawing.Point(13, 503)
        Me.cbOverwrite.Name = "cbOverwrite"
        Me.cbOverwrite.R_ConductorGridSource = Nothing
        Me.cbOverwrite.R_ConductorSource = Nothing
        Me.cbOverwrite.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.cbOverwrite.R_ResourceId = "_Overwrite"
        Me.cbOverwrite.Size = New System.Drawing.Size(172, 18)
        Me.cbOverwrite.TabIndex = 8
        Me.cbOverwrite.Text = "Overwrite the existing records"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(13, 479)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel2.R_ResourceId = "_Note"
        Me.R_RadLabel2.Size = New System.Drawing.Size(297, 18)
        Me.R_RadLabel2.TabIndex = 9
        Me.R_RadLabel2.Text = "Note: Red color indicate the Currency record already exist"
        '
        'btnSaveBatch
        '
        Me.btnSaveBatch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveBatch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSaveBatch.Location = New System.Drawing.Point(896, 497)
        Me.btnSaveBatch.Name = "btnSaveBatch"
        Me.btnSaveBatch.R_ConductorGrid = Me.conGridLOB
        Me.btnSaveBatch.R_ResourceId = Nothing
        Me.btnSaveBatch.Size = New System.Drawing.Size(110, 24)
        Me.btnSaveBatch.TabIndex = 12
        Me.btnSaveBatch.Text = "Save Batch"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(1012, 497)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Me.conGridLOB
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "_Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'opfd
        '
        Me.opfd.FileName = "OpenFileDialog1"
        '
        'SAM00210
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1134, 533)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveBatch)
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.cbOverwrite)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.gvLOB)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.MinimumSize = New System.Drawing.Size(798, 400)
        Me.Name = "SAM00210"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Load Line of Business"
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.btnTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLOB.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvLOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGridLOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents btnLoad As R_FrontEnd.R_RadButton
    Friend WithEvents btnBrowse As R_FrontEnd.R_RadButton
    Friend WithEvents txtPath As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents gvLOB As R_FrontEnd.R_RadGridView
    Friend WithEvents lblProcess As R_FrontEnd.R_RadLabel
    Friend WithEvents progBar As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents cbOverwrite As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnSaveBatch As R_FrontEnd.R_SaveBatch
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents bsGvLOB As System.Windows.Forms.BindingSource
    Friend WithEvents conGridLOB As R_FrontEnd.R_ConductorGrid
    Friend WithEvents opfd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bw As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnTemplate As R_FrontEnd.R_RadButton
    Friend WithEvents svfd As System.Windows.Forms.SaveFileDialog
End Class
