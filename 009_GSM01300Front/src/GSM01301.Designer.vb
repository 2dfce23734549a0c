<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01301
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
        Dim Account_No_R_GridViewTextBoxColumn As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim Account_Name_R_GridViewTextBoxColumn As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim BSIS_R_GridViewTextBoxColumn As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim DbCr_R_GridViewTextBoxColumn As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnProcess = New R_FrontEnd.R_RadButton(Me.components)
        Me.gvGSM01301 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGSM01301 = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGSM01301 = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.R_RadPanel1 = New R_FrontEnd.R_RadPanel()
        Me.btnBrowse = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtFileSource = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtAccountType = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnImport = New R_FrontEnd.R_RadButton(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.bgwGSM01301 = New System.ComponentModel.BackgroundWorker()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvGSM01301, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvGSM01301.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGSM01301, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGSM01301, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadPanel1.SuspendLayout()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.btnCancel)
        Me.R_RadGroupBox1.Controls.Add(Me.btnProcess)
        Me.R_RadGroupBox1.Controls.Add(Me.gvGSM01301)
        Me.R_RadGroupBox1.HeaderText = "_gbDataImported"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(107, 165)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_gbDataImported"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(934, 386)
        Me.R_RadGroupBox1.TabIndex = 2
        Me.R_RadGroupBox1.Text = "_gbDataImported"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(471, 343)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "_btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "_btnCancel"
        '
        'btnProcess
        '
        Me.btnProcess.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnProcess.Location = New System.Drawing.Point(348, 343)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        Me.btnProcess.R_ResourceId = "_btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 1
        Me.btnProcess.Text = "_btnProcess"
        '
        'gvGSM01301
        '
        Me.gvGSM01301.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.gvGSM01301.Location = New System.Drawing.Point(20, 30)
        '
        'gvGSM01301.MasterTemplate
        '
        Me.gvGSM01301.MasterTemplate.AllowAddNewRow = False
        Me.gvGSM01301.MasterTemplate.AutoGenerateColumns = False
        Me.gvGSM01301.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Account_No_R_GridViewTextBoxColumn.FieldName = "Account_No"
        Account_No_R_GridViewTextBoxColumn.HeaderText = "Account_No"
        Account_No_R_GridViewTextBoxColumn.IsAutoGenerated = True
        Account_No_R_GridViewTextBoxColumn.Name = "Account_No"
        Account_No_R_GridViewTextBoxColumn.R_ResourceId = "Account_No"
        Account_No_R_GridViewTextBoxColumn.R_UDT = Nothing
        Account_No_R_GridViewTextBoxColumn.Width = 219
        Account_Name_R_GridViewTextBoxColumn.FieldName = "Account_Name"
        Account_Name_R_GridViewTextBoxColumn.HeaderText = "Account_Name"
        Account_Name_R_GridViewTextBoxColumn.IsAutoGenerated = True
        Account_Name_R_GridViewTextBoxColumn.Name = "Account_Name"
        Account_Name_R_GridViewTextBoxColumn.R_ResourceId = "Account_Name"
        Account_Name_R_GridViewTextBoxColumn.R_UDT = Nothing
        Account_Name_R_GridViewTextBoxColumn.Width = 219
        BSIS_R_GridViewTextBoxColumn.FieldName = "BSIS"
        BSIS_R_GridViewTextBoxColumn.HeaderText = "BSIS"
        BSIS_R_GridViewTextBoxColumn.IsAutoGenerated = True
        BSIS_R_GridViewTextBoxColumn.Name = "BSIS"
        BSIS_R_GridViewTextBoxColumn.R_ResourceId = "BSIS"
        BSIS_R_GridViewTextBoxColumn.R_UDT = Nothing
        BSIS_R_GridViewTextBoxColumn.Width = 219
        DbCr_R_GridViewTextBoxColumn.FieldName = "DbCr"
        DbCr_R_GridViewTextBoxColumn.HeaderText = "DbCr"
        DbCr_R_GridViewTextBoxColumn.IsAutoGenerated = True
        DbCr_R_GridViewTextBoxColumn.Name = "DbCr"
        DbCr_R_GridViewTextBoxColumn.R_ResourceId = "DbCr"
        DbCr_R_GridViewTextBoxColumn.R_UDT = Nothing
        DbCr_R_GridViewTextBoxColumn.Width = 220
        Me.gvGSM01301.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {Account_No_R_GridViewTextBoxColumn, Account_Name_R_GridViewTextBoxColumn, BSIS_R_GridViewTextBoxColumn, DbCr_R_GridViewTextBoxColumn})
        Me.gvGSM01301.MasterTemplate.DataSource = Me.bsGSM01301
        Me.gvGSM01301.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvGSM01301.MasterTemplate.EnableFiltering = True
        Me.gvGSM01301.MasterTemplate.EnableGrouping = False
        Me.gvGSM01301.MasterTemplate.ShowFilteringRow = False
        Me.gvGSM01301.MasterTemplate.ShowGroupedColumns = True
        Me.gvGSM01301.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvGSM01301.Name = "gvGSM01301"
        Me.gvGSM01301.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvGSM01301.R_ConductorGridSource = Me.conGSM01301
        Me.gvGSM01301.R_ConductorSource = Nothing
        Me.gvGSM01301.R_DataAdded = False
        Me.gvGSM01301.R_GridType = R_FrontEnd.R_eGridType.R_Normal
        Me.gvGSM01301.R_NewRowText = Nothing
        Me.gvGSM01301.ReadOnly = True
        Me.gvGSM01301.ShowHeaderCellButtons = True
        Me.gvGSM01301.Size = New System.Drawing.Size(894, 307)
        Me.gvGSM01301.TabIndex = 0
        Me.gvGSM01301.Text = "R_RadGridView1"
        '
        'bsGSM01301
        '
        Me.bsGSM01301.DataSource = GetType(GSM01300BackCommon.ExcelDTO)
        '
        'conGSM01301
        '
        Me.conGSM01301.R_ConductorParent = Nothing
        Me.conGSM01301.R_IsHeader = True
        Me.conGSM01301.R_RadGroupBox = Nothing
        '
        'R_RadPanel1
        '
        Me.R_RadPanel1.Controls.Add(Me.btnBrowse)
        Me.R_RadPanel1.Controls.Add(Me.txtFileSource)
        Me.R_RadPanel1.Controls.Add(Me.txtAccountType)
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadPanel1.Location = New System.Drawing.Point(196, 12)
        Me.R_RadPanel1.Name = "R_RadPanel1"
        Me.R_RadPanel1.R_BorderStyle = R_FrontEnd.R_eBorderStyle.Flat
        Me.R_RadPanel1.R_ConductorGridSource = Nothing
        Me.R_RadPanel1.R_ConductorSource = Nothing
        Me.R_RadPanel1.Size = New System.Drawing.Size(754, 100)
        Me.R_RadPanel1.TabIndex = 0
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnBrowse.Location = New System.Drawing.Point(621, 62)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.R_ConductorGridSource = Nothing
        Me.btnBrowse.R_ConductorSource = Nothing
        Me.btnBrowse.R_DescriptionId = Nothing
        Me.btnBrowse.R_ResourceId = "_btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(110, 24)
        Me.btnBrowse.TabIndex = 4
        Me.btnBrowse.Text = "_btnBrowse"
        '
        'txtFileSource
        '
        Me.txtFileSource.Location = New System.Drawing.Point(127, 64)
        Me.txtFileSource.Name = "txtFileSource"
        Me.txtFileSource.R_ConductorGridSource = Nothing
        Me.txtFileSource.R_ConductorSource = Nothing
        Me.txtFileSource.R_UDT = Nothing
        Me.txtFileSource.Size = New System.Drawing.Size(494, 20)
        Me.txtFileSource.TabIndex = 3
        '
        'txtAccountType
        '
        Me.txtAccountType.Enabled = False
        Me.txtAccountType.Location = New System.Drawing.Point(127, 18)
        Me.txtAccountType.Name = "txtAccountType"
        Me.txtAccountType.R_ConductorGridSource = Nothing
        Me.txtAccountType.R_ConductorSource = Nothing
        Me.txtAccountType.R_UDT = Nothing
        Me.txtAccountType.Size = New System.Drawing.Size(223, 20)
        Me.txtAccountType.TabIndex = 1
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(20, 65)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Default
        Me.R_RadLabel2.R_ResourceId = "_lblFileName"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 2
        Me.R_RadLabel2.Text = "_lblFileName"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(20, 19)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Default
        Me.R_RadLabel1.R_ResourceId = "_lblAccountType"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_lblAccountType"
        '
        'btnImport
        '
        Me.btnImport.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnImport.Location = New System.Drawing.Point(528, 135)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.R_ConductorGridSource = Nothing
        Me.btnImport.R_ConductorSource = Nothing
        Me.btnImport.R_DescriptionId = Nothing
        Me.btnImport.R_ResourceId = "_btnImport"
        Me.btnImport.Size = New System.Drawing.Size(110, 24)
        Me.btnImport.TabIndex = 1
        Me.btnImport.Text = "_btnImport"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GSM01301
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.R_RadPanel1)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Name = "GSM01301"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvGSM01301.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvGSM01301, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGSM01301, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGSM01301, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadPanel1.ResumeLayout(False)
        Me.R_RadPanel1.PerformLayout()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents R_RadPanel1 As R_FrontEnd.R_RadPanel
    Friend WithEvents gvGSM01301 As R_FrontEnd.R_RadGridView
    Friend WithEvents btnImport As R_FrontEnd.R_RadButton
    Friend WithEvents txtFileSource As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtAccountType As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnBrowse As R_FrontEnd.R_RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bsGSM01301 As System.Windows.Forms.BindingSource
    Friend WithEvents conGSM01301 As R_FrontEnd.R_ConductorGrid
    Friend WithEvents bgwGSM01301 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton

End Class
