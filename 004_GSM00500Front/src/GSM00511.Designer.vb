<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM00511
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
        Dim GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxColumn
        Dim GridViewCheckBoxSelectColumn1 As R_FrontEnd.R_GridViewCheckBoxSelectColumn = New R_FrontEnd.R_GridViewCheckBoxSelectColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        GridViewCheckBoxColumn1 = New R_FrontEnd.R_GridViewCheckBoxColumn()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtDeptName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtDeptCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtFromDeptName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.cmbFromDeptCode = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbFromDept = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGrid = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.bsGrid = New System.Windows.Forms.BindingSource(Me.components)
        Me.bgw = New System.ComponentModel.BackgroundWorker()
        Me.gvUserCopyDept = New R_FrontEnd.R_RadGridView(Me.components)
        Me.btnProcess = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFromDeptName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFromDeptCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbFromDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUserCopyDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUserCopyDept.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(12, 12)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        '
        'R_RadLabel1.R_Properties
        '
        Me.R_RadLabel1.R_ResourceId = Nothing
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 9
        Me.R_RadLabel1.Text = "Department"
        '
        'txtDeptName
        '
        Me.txtDeptName.Enabled = False
        Me.txtDeptName.Location = New System.Drawing.Point(324, 10)
        Me.txtDeptName.Name = "txtDeptName"
        Me.txtDeptName.R_ConductorGridSource = Nothing
        Me.txtDeptName.R_ConductorSource = Nothing
        Me.txtDeptName.R_UDT = Nothing
        Me.txtDeptName.ReadOnly = True
        Me.txtDeptName.Size = New System.Drawing.Size(496, 20)
        Me.txtDeptName.TabIndex = 8
        Me.txtDeptName.TabStop = False
        '
        'txtDeptCode
        '
        Me.txtDeptCode.Enabled = False
        Me.txtDeptCode.Location = New System.Drawing.Point(144, 10)
        Me.txtDeptCode.Name = "txtDeptCode"
        Me.txtDeptCode.R_ConductorGridSource = Nothing
        Me.txtDeptCode.R_ConductorSource = Nothing
        Me.txtDeptCode.R_UDT = Nothing
        Me.txtDeptCode.ReadOnly = True
        Me.txtDeptCode.Size = New System.Drawing.Size(159, 20)
        Me.txtDeptCode.TabIndex = 7
        Me.txtDeptCode.TabStop = False
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(12, 36)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        '
        'R_RadLabel2.R_Properties
        '
        Me.R_RadLabel2.R_ResourceId = Nothing
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 12
        Me.R_RadLabel2.Text = "From Department"
        '
        'txtFromDeptName
        '
        Me.txtFromDeptName.Enabled = False
        Me.txtFromDeptName.Location = New System.Drawing.Point(324, 36)
        Me.txtFromDeptName.Name = "txtFromDeptName"
        Me.txtFromDeptName.R_ConductorGridSource = Nothing
        Me.txtFromDeptName.R_ConductorSource = Nothing
        Me.txtFromDeptName.R_UDT = Nothing
        Me.txtFromDeptName.ReadOnly = True
        Me.txtFromDeptName.Size = New System.Drawing.Size(496, 20)
        Me.txtFromDeptName.TabIndex = 11
        Me.txtFromDeptName.TabStop = False
        '
        'cmbFromDeptCode
        '
        Me.cmbFromDeptCode.AutoCompleteDisplayMember = "_cDeptCode"
        Me.cmbFromDeptCode.AutoCompleteValueMember = "_cDeptCode"
        Me.cmbFromDeptCode.DataSource = Me.bsCmbFromDept
        Me.cmbFromDeptCode.DisplayMember = "_cDeptCode"
        Me.cmbFromDeptCode.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbFromDeptCode.Location = New System.Drawing.Point(144, 36)
        Me.cmbFromDeptCode.Name = "cmbFromDeptCode"
        Me.cmbFromDeptCode.R_ConductorGridSource = Nothing
        Me.cmbFromDeptCode.R_ConductorSource = Nothing
        Me.cmbFromDeptCode.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.cmbFromDeptCode.Size = New System.Drawing.Size(159, 20)
        Me.cmbFromDeptCode.TabIndex = 10
        Me.cmbFromDeptCode.ValueMember = "_cDeptCode"
        '
        'bsCmbFromDept
        '
        Me.bsCmbFromDept.DataSource = GetType(Global.GSM00500Front.GSM00500StreamingServiceRef.GSM00511DTO)
        '
        'conGrid
        '
        Me.conGrid.R_ConductorParent = Nothing
        Me.conGrid.R_IsHeader = True
        Me.conGrid.R_RadGroupBox = Nothing
        '
        'bsGrid
        '
        Me.bsGrid.DataSource = GetType(Global.GSM00500Front.GSM00500StreamingServiceRef.GSM00511DTO)
        '
        'gvUserCopyDept
        '
        Me.gvUserCopyDept.Location = New System.Drawing.Point(13, 74)
        '
        'gvUserCopyDept.MasterTemplate
        '
        Me.gvUserCopyDept.MasterTemplate.AllowAddNewRow = False
        Me.gvUserCopyDept.MasterTemplate.AllowDeleteRow = False
        Me.gvUserCopyDept.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxSelectColumn1.EditMode = Telerik.WinControls.UI.EditMode.OnValueChange
        GridViewCheckBoxSelectColumn1.EnableHeaderCheckBox = True
        GridViewCheckBoxSelectColumn1.FieldName = "_lSelected"
        GridViewCheckBoxSelectColumn1.HeaderText = ""
        GridViewCheckBoxSelectColumn1.MinWidth = 50
        GridViewCheckBoxSelectColumn1.Name = "_lSelected"
        GridViewCheckBoxSelectColumn1.R_EnableEDIT = True
        GridViewCheckBoxSelectColumn1.R_ResourceId = Nothing
        GridViewTextBoxColumn1.FieldName = "_cUserId"
        GridViewTextBoxColumn1.HeaderText = "_cUserId"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.MinWidth = 250
        GridViewTextBoxColumn1.Name = "_cUserId"
        GridViewTextBoxColumn1.R_ResourceId = "_UserId"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 250
        GridViewTextBoxColumn2.FieldName = "_cUserName"
        GridViewTextBoxColumn2.HeaderText = "_cUserName"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.MinWidth = 789
        GridViewTextBoxColumn2.Name = "_cUserName"
        GridViewTextBoxColumn2.R_ResourceId = "_UserName"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 789
        GridViewCheckBoxColumn1.FieldName = "_lExist"
        GridViewCheckBoxColumn1.HeaderText = "column1"
        GridViewCheckBoxColumn1.IsVisible = False
        GridViewCheckBoxColumn1.Name = "_lExist"
        GridViewCheckBoxColumn1.R_ResourceId = Nothing
        Me.gvUserCopyDept.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxSelectColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewCheckBoxColumn1})
        Me.gvUserCopyDept.MasterTemplate.DataSource = Me.bsGrid
        Me.gvUserCopyDept.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvUserCopyDept.MasterTemplate.EnableGrouping = False
        Me.gvUserCopyDept.MasterTemplate.ShowFilteringRow = False
        Me.gvUserCopyDept.MasterTemplate.ShowGroupedColumns = True
        Me.gvUserCopyDept.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvUserCopyDept.Name = "gvUserCopyDept"
        Me.gvUserCopyDept.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvUserCopyDept.R_ConductorGridSource = Me.conGrid
        Me.gvUserCopyDept.R_ConductorSource = Nothing
        Me.gvUserCopyDept.R_DataAdded = False
        Me.gvUserCopyDept.R_NewRowText = Nothing
        Me.gvUserCopyDept.ShowHeaderCellButtons = True
        Me.gvUserCopyDept.Size = New System.Drawing.Size(1107, 433)
        Me.gvUserCopyDept.TabIndex = 13
        Me.gvUserCopyDept.Text = "R_RadGridView1"
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(895, 527)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        '
        'btnProcess.R_Properties
        '
        Me.btnProcess.R_ResourceId = "_Process"
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 14
        Me.btnProcess.Text = "Process"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(1010, 527)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        '
        'btnCancel.R_Properties
        '
        Me.btnCancel.R_ResourceId = "_Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'GSM00511
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.gvUserCopyDept)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.txtFromDeptName)
        Me.Controls.Add(Me.cmbFromDeptCode)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.txtDeptName)
        Me.Controls.Add(Me.txtDeptCode)
        Me.Name = "GSM00511"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFromDeptName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFromDeptCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbFromDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUserCopyDept.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUserCopyDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtDeptName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtDeptCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsCmbFromDept As System.Windows.Forms.BindingSource
    Friend WithEvents txtFromDeptName As R_FrontEnd.R_RadTextBox
    Friend WithEvents cmbFromDeptCode As R_FrontEnd.R_RadDropDownList
    Friend WithEvents conGrid As R_FrontEnd.R_ConductorGrid
    Friend WithEvents bsGrid As System.Windows.Forms.BindingSource
    Friend WithEvents bgw As System.ComponentModel.BackgroundWorker
    Friend WithEvents gvUserCopyDept As R_FrontEnd.R_RadGridView
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
End Class
