<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SAM00110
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
        Dim R_GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxColumn = New R_FrontEnd.R_GridViewCheckBoxColumn()
        Dim R_GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.btnLoad = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnBrowse = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtPath = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.gvCurr = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvCurr = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGridCurr = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.btnProcess = New R_FrontEnd.R_SaveBatch(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.cbOverwrite = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.opfd = New System.Windows.Forms.OpenFileDialog()
        Me.bw = New System.ComponentModel.BackgroundWorker()
        Me.progBar = New Telerik.WinControls.UI.RadProgressBar()
        Me.lblProcess = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.btnLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCurr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCurr.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvCurr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGridCurr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.progBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.btnLoad)
        Me.R_RadGroupBox1.Controls.Add(Me.btnBrowse)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPath)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox1.HeaderText = ""
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadGroupBox1.R_ResourceId = Nothing
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(801, 46)
        Me.R_RadGroupBox1.TabIndex = 0
        '
        'btnLoad
        '
        Me.btnLoad.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.btnLoad.Location = New System.Drawing.Point(671, 10)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.R_ConductorGridSource = Nothing
        Me.btnLoad.R_ConductorSource = Nothing
        Me.btnLoad.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.btnLoad.R_ResourceId = "_Load"
        Me.btnLoad.Size = New System.Drawing.Size(110, 24)
        Me.btnLoad.TabIndex = 3
        Me.btnLoad.Text = "Load"
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.btnBrowse.Location = New System.Drawing.Point(618, 10)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.R_ConductorGridSource = Nothing
        Me.btnBrowse.R_ConductorSource = Nothing
        Me.btnBrowse.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.btnBrowse.R_ResourceId = Nothing
        Me.btnBrowse.Size = New System.Drawing.Size(27, 24)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "..."
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(126, 12)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.R_ConductorGridSource = Nothing
        Me.txtPath.R_ConductorSource = Nothing
        Me.txtPath.R_UDT = Nothing
        Me.txtPath.Size = New System.Drawing.Size(486, 20)
        Me.txtPath.TabIndex = 1
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(20, 13)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel1.R_ResourceId = "_SourceFile"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "Source File (Excel)"
        '
        'gvCurr
        '
        Me.gvCurr.Location = New System.Drawing.Point(13, 65)
        '
        '
        '
        Me.gvCurr.MasterTemplate.AutoGenerateColumns = False
        Me.gvCurr.MasterTemplate.AutoSizeColumnsMode = CType(2, Telerik.WinControls.UI.GridViewAutoSizeColumnsMode)
        R_GridViewCheckBoxColumn1.EditMode = CType(1, Telerik.WinControls.UI.EditMode)
        R_GridViewCheckBoxColumn1.FieldName = "LFLAG"
        R_GridViewCheckBoxColumn1.HeaderText = "LFLAG"
        R_GridViewCheckBoxColumn1.IsAutoGenerated = True
        R_GridViewCheckBoxColumn1.IsVisible = False
        R_GridViewCheckBoxColumn1.Name = "LFLAG"
        R_GridViewCheckBoxColumn1.R_ResourceId = Nothing
        R_GridViewCheckBoxColumn1.Width = 261
        R_GridViewTextBoxColumn1.FieldName = "CCURRENCY_CODE"
        R_GridViewTextBoxColumn1.HeaderText = "CCURRENCY_CODE"
        R_GridViewTextBoxColumn1.IsAutoGenerated = True
        R_GridViewTextBoxColumn1.Name = "CCURRENCY_CODE"
        R_GridViewTextBoxColumn1.R_ResourceId = "_CCURRENCY_CODE"
        R_GridViewTextBoxColumn1.R_UDT = Nothing
        R_GridViewTextBoxColumn1.Width = 391
        R_GridViewTextBoxColumn2.FieldName = "CCURRENCY_NAME"
        R_GridViewTextBoxColumn2.HeaderText = "CCURRENCY_NAME"
        R_GridViewTextBoxColumn2.IsAutoGenerated = True
        R_GridViewTextBoxColumn2.Name = "CCURRENCY_NAME"
        R_GridViewTextBoxColumn2.R_ResourceId = "_CCURRENCY_NAME"
        R_GridViewTextBoxColumn2.R_UDT = Nothing
        R_GridViewTextBoxColumn2.Width = 391
        Me.gvCurr.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewCheckBoxColumn1, R_GridViewTextBoxColumn1, R_GridViewTextBoxColumn2})
        Me.gvCurr.MasterTemplate.DataSource = Me.bsGvCurr
        Me.gvCurr.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvCurr.MasterTemplate.EnableFiltering = True
        Me.gvCurr.MasterTemplate.EnableGrouping = False
        Me.gvCurr.MasterTemplate.ShowGroupedColumns = True
        Me.gvCurr.Name = "gvCurr"
        Me.gvCurr.R_AutoSizeColumnsMode = CType(2, Telerik.WinControls.UI.GridViewAutoSizeColumnsMode)
        Me.gvCurr.R_ConductorGridSource = Me.conGridCurr
        Me.gvCurr.R_ConductorSource = Nothing
        Me.gvCurr.R_DataAdded = False
        Me.gvCurr.R_GridType = R_FrontEnd.R_eGridType.R_Grid
        Me.gvCurr.R_NewRowText = Nothing
        Me.gvCurr.Size = New System.Drawing.Size(801, 235)
        Me.gvCurr.TabIndex = 1
        Me.gvCurr.Text = "R_RadGridView1"
        '
        'bsGvCurr
        '
        Me.bsGvCurr.DataSource = GetType(SAM00110.SAM00100ExcelProcessDTO)
        '
        'conGridCurr
        '
        Me.conGridCurr.R_ConductorParent = Nothing
        Me.conGridCurr.R_IsHeader = True
        Me.conGridCurr.R_RadGroupBox = Nothing
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(587, 324)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGrid = Me.conGridCurr
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 2
        Me.btnProcess.Text = "Save Batch"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.btnCancel.Location = New System.Drawing.Point(704, 324)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Me.conGridCurr
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.btnCancel.R_ResourceId = "_Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'cbOverwrite
        '
        Me.cbOverwrite.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbOverwrite.Location = New System.Drawing.Point(12, 330)
        Me.cbOverwrite.Name = "cbOverwrite"
        Me.cbOverwrite.R_ConductorGridSource = Nothing
        Me.cbOverwrite.R_ConductorSource = Nothing
        Me.cbOverwrite.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.cbOverwrite.R_ResourceId = "_Overwrite"
        Me.cbOverwrite.Size = New System.Drawing.Size(172, 18)
        Me.cbOverwrite.TabIndex = 4
        Me.cbOverwrite.Text = "Overwrite the existing records"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(12, 306)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel2.R_ResourceId = "_Note"
        Me.R_RadLabel2.Size = New System.Drawing.Size(302, 18)
        Me.R_RadLabel2.TabIndex = 5
        Me.R_RadLabel2.Text = "Note: Red color indicate the Currency record already exist"
        '
        'opfd
        '
        Me.opfd.FileName = "OpenFileDialog1"
        '
        'bw
        '
        '
        'progBar
        '
        Me.progBar.Location = New System.Drawing.Point(231, 330)
        Me.progBar.Name = "progBar"
        Me.progBar.Size = New System.Drawing.Size(196, 24)
        Me.progBar.TabIndex = 6
        '
        'lblProcess
        '
        Me.lblProcess.AutoSize = False
        Me.lblProcess.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblProcess.Location = New System.Drawing.Point(433, 330)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.lblProcess.R_ResourceId = Nothing
        Me.lblProcess.Size = New System.Drawing.Size(100, 18)
        Me.lblProcess.TabIndex = 7
        '
        'SAM00110
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(826, 360)
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.progBar)
        Me.Controls.Add(Me.cbOverwrite)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.gvCurr)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Name = "SAM00110"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Load Currency"
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.btnLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCurr.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCurr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvCurr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGridCurr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.progBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents gvCurr As R_FrontEnd.R_RadGridView
    Friend WithEvents btnProcess As R_FrontEnd.R_SaveBatch
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents btnLoad As R_FrontEnd.R_RadButton
    Friend WithEvents btnBrowse As R_FrontEnd.R_RadButton
    Friend WithEvents txtPath As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbOverwrite As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsGvCurr As System.Windows.Forms.BindingSource
    Friend WithEvents conGridCurr As R_FrontEnd.R_ConductorGrid
    Friend WithEvents opfd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bw As System.ComponentModel.BackgroundWorker
    Friend WithEvents progBar As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents lblProcess As R_FrontEnd.R_RadLabel
End Class
