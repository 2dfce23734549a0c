<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM00512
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
        Dim GridViewCheckBoxColumn5 As R_FrontEnd.R_GridViewCheckBoxColumn
        Dim R_GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxSelectColumn = New R_FrontEnd.R_GridViewCheckBoxSelectColumn()
        Dim R_GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn5 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn6 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        GridViewCheckBoxColumn5 = New R_FrontEnd.R_GridViewCheckBoxColumn()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtDeptName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtDeptCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.gvUserMultiple = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsMultiple = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGrid = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.btnProcess = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.bgw = New System.ComponentModel.BackgroundWorker()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUserMultiple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUserMultiple.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsMultiple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(32, 32)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel1.R_ResourceId = Nothing
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 12
        Me.R_RadLabel1.Text = "Department"
        '
        'txtDeptName
        '
        Me.txtDeptName.Enabled = False
        Me.txtDeptName.Location = New System.Drawing.Point(344, 30)
        Me.txtDeptName.Name = "txtDeptName"
        Me.txtDeptName.R_ConductorGridSource = Nothing
        Me.txtDeptName.R_ConductorSource = Nothing
        Me.txtDeptName.R_UDT = Nothing
        Me.txtDeptName.ReadOnly = True
        Me.txtDeptName.Size = New System.Drawing.Size(496, 20)
        Me.txtDeptName.TabIndex = 11
        Me.txtDeptName.TabStop = False
        '
        'txtDeptCode
        '
        Me.txtDeptCode.Enabled = False
        Me.txtDeptCode.Location = New System.Drawing.Point(164, 30)
        Me.txtDeptCode.Name = "txtDeptCode"
        Me.txtDeptCode.R_ConductorGridSource = Nothing
        Me.txtDeptCode.R_ConductorSource = Nothing
        Me.txtDeptCode.R_UDT = Nothing
        Me.txtDeptCode.ReadOnly = True
        Me.txtDeptCode.Size = New System.Drawing.Size(159, 20)
        Me.txtDeptCode.TabIndex = 10
        Me.txtDeptCode.TabStop = False
        '
        'gvUserMultiple
        '
        Me.gvUserMultiple.Location = New System.Drawing.Point(32, 68)
        '
        'gvUserMultiple
        '
        Me.gvUserMultiple.MasterTemplate.AllowAddNewRow = False
        Me.gvUserMultiple.MasterTemplate.AllowDeleteRow = False
        Me.gvUserMultiple.MasterTemplate.AutoGenerateColumns = False
        R_GridViewCheckBoxColumn1.EditMode = Telerik.WinControls.UI.EditMode.OnValueChange
        R_GridViewCheckBoxColumn1.EnableHeaderCheckBox = True
        R_GridViewCheckBoxColumn1.FieldName = "_lSelected"
        R_GridViewCheckBoxColumn1.HeaderText = ""
        R_GridViewCheckBoxColumn1.MaxWidth = 50
        R_GridViewCheckBoxColumn1.MinWidth = 50
        R_GridViewCheckBoxColumn1.Name = "_lSelected"
        R_GridViewCheckBoxColumn1.R_EnableEDIT = True
        R_GridViewCheckBoxColumn1.R_ResourceId = Nothing
        R_GridViewTextBoxColumn3.FieldName = "_cUserId"
        R_GridViewTextBoxColumn3.HeaderText = "_cUserId"
        R_GridViewTextBoxColumn3.IsAutoGenerated = True
        R_GridViewTextBoxColumn3.MaxWidth = 150
        R_GridViewTextBoxColumn3.MinWidth = 150
        R_GridViewTextBoxColumn3.Name = "_cUserId"
        R_GridViewTextBoxColumn3.R_ResourceId = "_cUserId"
        R_GridViewTextBoxColumn3.R_UDT = Nothing
        R_GridViewTextBoxColumn3.Width = 150
        R_GridViewTextBoxColumn5.FieldName = "_cUserName"
        R_GridViewTextBoxColumn5.HeaderText = "_cUserName"
        R_GridViewTextBoxColumn5.IsAutoGenerated = True
        R_GridViewTextBoxColumn5.MaxWidth = 532
        R_GridViewTextBoxColumn5.MinWidth = 532
        R_GridViewTextBoxColumn5.Name = "_cUserName"
        R_GridViewTextBoxColumn5.R_ResourceId = "_cUserName"
        R_GridViewTextBoxColumn5.R_UDT = Nothing
        R_GridViewTextBoxColumn5.Width = 532
        R_GridViewTextBoxColumn6.FieldName = "_cPosition"
        R_GridViewTextBoxColumn6.HeaderText = "_cPosition"
        R_GridViewTextBoxColumn6.IsAutoGenerated = True
        R_GridViewTextBoxColumn6.MinWidth = 349
        R_GridViewTextBoxColumn6.Name = "_cPosition"
        R_GridViewTextBoxColumn6.R_ResourceId = "_cPosition"
        R_GridViewTextBoxColumn6.R_UDT = Nothing
        R_GridViewTextBoxColumn6.Width = 349
        GridViewCheckBoxColumn5.FieldName = "_lExist"
        GridViewCheckBoxColumn5.HeaderText = "_lExist"
        GridViewCheckBoxColumn5.IsAutoGenerated = True
        GridViewCheckBoxColumn5.IsVisible = False
        GridViewCheckBoxColumn5.Name = "_lExist"
        GridViewCheckBoxColumn5.R_ResourceId = Nothing
        GridViewCheckBoxColumn5.Width = 275
        Me.gvUserMultiple.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewCheckBoxColumn1, R_GridViewTextBoxColumn3, R_GridViewTextBoxColumn5, R_GridViewTextBoxColumn6, GridViewCheckBoxColumn5})
        Me.gvUserMultiple.MasterTemplate.DataSource = Me.bsMultiple
        Me.gvUserMultiple.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvUserMultiple.MasterTemplate.EnableFiltering = True
        Me.gvUserMultiple.MasterTemplate.EnableGrouping = False
        Me.gvUserMultiple.MasterTemplate.ShowFilteringRow = False
        Me.gvUserMultiple.MasterTemplate.ShowGroupedColumns = True
        Me.gvUserMultiple.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvUserMultiple.Name = "gvUserMultiple"
        Me.gvUserMultiple.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvUserMultiple.R_ConductorGridSource = Me.conGrid
        Me.gvUserMultiple.R_ConductorSource = Nothing
        Me.gvUserMultiple.R_DataAdded = False
        Me.gvUserMultiple.R_NewRowText = Nothing
        Me.gvUserMultiple.ShowHeaderCellButtons = True
        Me.gvUserMultiple.Size = New System.Drawing.Size(1098, 459)
        Me.gvUserMultiple.TabIndex = 13
        Me.gvUserMultiple.Text = "R_RadGridView1"
        '
        'bsMultiple
        '
        Me.bsMultiple.DataSource = GetType(GSM00500Front.GSM00500StreamingServiceRef.GSM00511DTO)
        '
        'conGrid
        '
        Me.conGrid.R_ConductorParent = Nothing
        Me.conGrid.R_IsHeader = True
        Me.conGrid.R_RadGroupBox = Nothing
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(862, 533)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        Me.btnProcess.R_ResourceId = "_Process"
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 14
        Me.btnProcess.Text = "Process"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(978, 533)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "_Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'GSM00512
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.gvUserMultiple)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.txtDeptName)
        Me.Controls.Add(Me.txtDeptCode)
        Me.Name = "GSM00512"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUserMultiple.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUserMultiple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsMultiple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtDeptName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtDeptCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents gvUserMultiple As R_FrontEnd.R_RadGridView
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents conGrid As R_FrontEnd.R_ConductorGrid
    Friend WithEvents bgw As System.ComponentModel.BackgroundWorker
    Friend WithEvents bsMultiple As System.Windows.Forms.BindingSource
End Class
