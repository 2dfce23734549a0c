<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPI00200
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
        Dim R_GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn5 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn6 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn7 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn8 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn9 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn10 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn11 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim R_GridViewTextBoxColumn12 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.pv = New R_FrontEnd.R_RadPageView(Me.components)
        Me.pvByTenant = New Telerik.WinControls.UI.RadPageViewPage()
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.gv = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGrid = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnFind = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtTenantName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookUpTenant = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtTenantId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.pvByTransactionType = New Telerik.WinControls.UI.RadPageViewPage()
        Me.cmbTransType = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbTransType = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadGroupBox2 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.gv2 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGrid2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnFind2 = New R_FrontEnd.R_RadButton(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cmbProperty2 = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbProperty2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.ErrorProvider = New R_FrontEnd.R_ErrorProvider(Me.components)
        CType(Me.pv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pv.SuspendLayout()
        Me.pvByTenant.SuspendLayout()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.gv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenantName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookUpTenant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenantId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvByTransactionType.SuspendLayout()
        CType(Me.cmbTransType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbTransType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox2.SuspendLayout()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv2.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFind2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pv
        '
        Me.pv.Controls.Add(Me.pvByTenant)
        Me.pv.Controls.Add(Me.pvByTransactionType)
        Me.pv.DefaultPage = Me.pvByTenant
        Me.pv.Location = New System.Drawing.Point(12, 12)
        Me.pv.Name = "pv"
        Me.pv.R_ConductorGridSource = Nothing
        Me.pv.R_ConductorSource = Nothing
        Me.pv.SelectedPage = Me.pvByTransactionType
        Me.pv.Size = New System.Drawing.Size(1111, 551)
        Me.pv.TabIndex = 0
        Me.pv.Text = "R_RadPageView1"
        '
        'pvByTenant
        '
        Me.pvByTenant.Controls.Add(Me.R_RadGroupBox1)
        Me.pvByTenant.Controls.Add(Me.btnFind)
        Me.pvByTenant.Controls.Add(Me.txtTenantName)
        Me.pvByTenant.Controls.Add(Me.btnLookUpTenant)
        Me.pvByTenant.Controls.Add(Me.txtTenantId)
        Me.pvByTenant.Controls.Add(Me.R_RadLabel2)
        Me.pvByTenant.Controls.Add(Me.cmbProperty)
        Me.pvByTenant.Controls.Add(Me.R_RadLabel1)
        Me.pvByTenant.ItemSize = New System.Drawing.SizeF(67.0!, 28.0!)
        Me.pvByTenant.Location = New System.Drawing.Point(10, 37)
        Me.pvByTenant.Name = "pvByTenant"
        Me.pvByTenant.Size = New System.Drawing.Size(1090, 503)
        Me.pvByTenant.Text = "_ByTenant"
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.gv)
        Me.R_RadGroupBox1.HeaderText = "_TransactionList"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(3, 77)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_TransactionList"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(1084, 423)
        Me.R_RadGroupBox1.TabIndex = 9
        Me.R_RadGroupBox1.Text = "_TransactionList"
        '
        'gv
        '
        Me.gv.EnableFastScrolling = True
        Me.gv.Location = New System.Drawing.Point(5, 21)
        '
        'gv
        '
        Me.gv.MasterTemplate.AutoGenerateColumns = False
        Me.gv.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        R_GridViewTextBoxColumn1.FieldName = "_CREFERENCE_DATE"
        R_GridViewTextBoxColumn1.HeaderText = "_CREFERENCE_DATE"
        R_GridViewTextBoxColumn1.IsAutoGenerated = True
        R_GridViewTextBoxColumn1.Name = "_CREFERENCE_DATE"
        R_GridViewTextBoxColumn1.R_ResourceId = "_ReferenceDate"
        R_GridViewTextBoxColumn1.R_UDT = Nothing
        R_GridViewTextBoxColumn1.Width = 176
        R_GridViewTextBoxColumn2.FieldName = "_CTRANSACTION_NAME"
        R_GridViewTextBoxColumn2.HeaderText = "_CTRANSACTION_NAME"
        R_GridViewTextBoxColumn2.IsAutoGenerated = True
        R_GridViewTextBoxColumn2.Name = "_CTRANSACTION_NAME"
        R_GridViewTextBoxColumn2.R_ResourceId = "_TransactionName"
        R_GridViewTextBoxColumn2.R_UDT = Nothing
        R_GridViewTextBoxColumn2.Width = 176
        R_GridViewTextBoxColumn3.FieldName = "_CREFERENCE_NO"
        R_GridViewTextBoxColumn3.HeaderText = "_CREFERENCE_NO"
        R_GridViewTextBoxColumn3.IsAutoGenerated = True
        R_GridViewTextBoxColumn3.Name = "_CREFERENCE_NO"
        R_GridViewTextBoxColumn3.R_ResourceId = "_ReferenceNo"
        R_GridViewTextBoxColumn3.R_UDT = Nothing
        R_GridViewTextBoxColumn3.Width = 176
        R_GridViewTextBoxColumn4.FieldName = "_CTRANSACTION_STATUS"
        R_GridViewTextBoxColumn4.HeaderText = "_CTRANSACTION_STATUS"
        R_GridViewTextBoxColumn4.IsAutoGenerated = True
        R_GridViewTextBoxColumn4.Name = "_CTRANSACTION_STATUS"
        R_GridViewTextBoxColumn4.R_ResourceId = "_TrxStatus"
        R_GridViewTextBoxColumn4.R_UDT = Nothing
        R_GridViewTextBoxColumn4.Width = 176
        R_GridViewTextBoxColumn5.FieldName = "_CAPPROVER_NAME"
        R_GridViewTextBoxColumn5.HeaderText = "_CAPPROVER_NAME"
        R_GridViewTextBoxColumn5.IsAutoGenerated = True
        R_GridViewTextBoxColumn5.Name = "_CAPPROVER_NAME"
        R_GridViewTextBoxColumn5.R_ResourceId = "_Approver"
        R_GridViewTextBoxColumn5.R_UDT = Nothing
        R_GridViewTextBoxColumn5.Width = 176
        R_GridViewTextBoxColumn6.FieldName = "_CCREATE_BY_NAME"
        R_GridViewTextBoxColumn6.HeaderText = "_CCREATE_BY_NAME"
        R_GridViewTextBoxColumn6.IsAutoGenerated = True
        R_GridViewTextBoxColumn6.Name = "_CCREATE_BY_NAME"
        R_GridViewTextBoxColumn6.R_ResourceId = "_CreateBy"
        R_GridViewTextBoxColumn6.R_UDT = Nothing
        R_GridViewTextBoxColumn6.Width = 179
        Me.gv.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewTextBoxColumn1, R_GridViewTextBoxColumn2, R_GridViewTextBoxColumn3, R_GridViewTextBoxColumn4, R_GridViewTextBoxColumn5, R_GridViewTextBoxColumn6})
        Me.gv.MasterTemplate.DataSource = Me.bsGrid
        Me.gv.MasterTemplate.EnableAlternatingRowColor = True
        Me.gv.MasterTemplate.EnableFiltering = True
        Me.gv.MasterTemplate.EnableGrouping = False
        Me.gv.MasterTemplate.ShowFilteringRow = False
        Me.gv.MasterTemplate.ShowGroupedColumns = True
        Me.gv.MasterTemplate.ShowHeaderCellButtons = True
        Me.gv.Name = "gv"
        Me.gv.R_ConductorGridSource = Nothing
        Me.gv.R_ConductorSource = Nothing
        Me.gv.R_DataAdded = False
        Me.gv.R_NewRowText = Nothing
        Me.gv.ShowHeaderCellButtons = True
        Me.gv.Size = New System.Drawing.Size(1074, 397)
        Me.gv.TabIndex = 0
        Me.gv.Text = "R_RadGridView1"
        '
        'bsGrid
        '
        Me.bsGrid.DataSource = GetType(BPI00200Front.BPI00200ServiceRef.BPI00200DTO)
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(595, 35)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.R_ConductorGridSource = Nothing
        Me.btnFind.R_ConductorSource = Nothing
        Me.btnFind.R_DescriptionId = Nothing
        Me.btnFind.R_ResourceId = "_Find"
        Me.btnFind.Size = New System.Drawing.Size(110, 24)
        Me.btnFind.TabIndex = 8
        Me.btnFind.Text = "_Find"
        '
        'txtTenantName
        '
        Me.txtTenantName.Enabled = False
        Me.txtTenantName.Location = New System.Drawing.Point(317, 39)
        Me.txtTenantName.Name = "txtTenantName"
        Me.txtTenantName.R_ConductorGridSource = Nothing
        Me.txtTenantName.R_ConductorSource = Nothing
        Me.txtTenantName.R_UDT = Nothing
        Me.txtTenantName.Size = New System.Drawing.Size(259, 20)
        Me.txtTenantName.TabIndex = 7
        '
        'btnLookUpTenant
        '
        Me.btnLookUpTenant.Location = New System.Drawing.Point(287, 39)
        Me.btnLookUpTenant.Name = "btnLookUpTenant"
        Me.btnLookUpTenant.R_ConductorGridSource = Nothing
        Me.btnLookUpTenant.R_ConductorSource = Nothing
        Me.btnLookUpTenant.R_DescriptionId = Nothing
        Me.btnLookUpTenant.R_Field_Description = ""
        Me.btnLookUpTenant.R_Field_Value = ""
        Me.btnLookUpTenant.R_ResourceId = Nothing
        Me.btnLookUpTenant.R_TextBox_Description = Nothing
        Me.btnLookUpTenant.R_TextBox_Value = Nothing
        Me.btnLookUpTenant.R_Title = Nothing
        Me.btnLookUpTenant.Size = New System.Drawing.Size(30, 20)
        Me.btnLookUpTenant.TabIndex = 6
        Me.btnLookUpTenant.Text = "..."
        '
        'txtTenantId
        '
        Me.txtTenantId.Location = New System.Drawing.Point(166, 39)
        Me.txtTenantId.Name = "txtTenantId"
        Me.txtTenantId.R_ConductorGridSource = Nothing
        Me.txtTenantId.R_ConductorSource = Nothing
        Me.txtTenantId.R_UDT = Nothing
        Me.txtTenantId.Size = New System.Drawing.Size(121, 20)
        Me.txtTenantId.TabIndex = 5
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(31, 41)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eFT_Style1
        Me.R_RadLabel2.R_ResourceId = "_Tenant"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 4
        Me.R_RadLabel2.Text = "_Tenant"
        '
        'cmbProperty
        '
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CNAME"
        Me.cmbProperty.Location = New System.Drawing.Point(166, 15)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Nothing
        Me.cmbProperty.Size = New System.Drawing.Size(410, 20)
        Me.cmbProperty.TabIndex = 3
        Me.cmbProperty.ValueMember = "CCODE"
        '
        'bsCmbProperty
        '
        Me.bsCmbProperty.DataSource = GetType(BPI00200Common.BPI00200StreamDTO)
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(31, 17)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eFT_Style1
        Me.R_RadLabel1.R_ResourceId = "_Property"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 2
        Me.R_RadLabel1.Text = "_Property"
        '
        'pvByTransactionType
        '
        Me.pvByTransactionType.Controls.Add(Me.cmbTransType)
        Me.pvByTransactionType.Controls.Add(Me.R_RadGroupBox2)
        Me.pvByTransactionType.Controls.Add(Me.btnFind2)
        Me.pvByTransactionType.Controls.Add(Me.R_RadLabel3)
        Me.pvByTransactionType.Controls.Add(Me.cmbProperty2)
        Me.pvByTransactionType.Controls.Add(Me.R_RadLabel4)
        Me.pvByTransactionType.ItemSize = New System.Drawing.SizeF(114.0!, 28.0!)
        Me.pvByTransactionType.Location = New System.Drawing.Point(10, 37)
        Me.pvByTransactionType.Name = "pvByTransactionType"
        Me.pvByTransactionType.Size = New System.Drawing.Size(1090, 503)
        Me.pvByTransactionType.Text = "_ByTransactionType"
        '
        'cmbTransType
        '
        Me.cmbTransType.DataSource = Me.bsCmbTransType
        Me.cmbTransType.DisplayMember = "CNAME"
        Me.cmbTransType.Location = New System.Drawing.Point(166, 35)
        Me.cmbTransType.Name = "cmbTransType"
        Me.cmbTransType.R_ConductorGridSource = Nothing
        Me.cmbTransType.R_ConductorSource = Nothing
        Me.cmbTransType.Size = New System.Drawing.Size(410, 20)
        Me.cmbTransType.TabIndex = 18
        Me.cmbTransType.ValueMember = "CCODE"
        '
        'bsCmbTransType
        '
        Me.bsCmbTransType.DataSource = GetType(BPI00200Common.BPI00200StreamDTO)
        '
        'R_RadGroupBox2
        '
        Me.R_RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox2.Controls.Add(Me.gv2)
        Me.R_RadGroupBox2.HeaderText = "_TenantList"
        Me.R_RadGroupBox2.Location = New System.Drawing.Point(3, 71)
        Me.R_RadGroupBox2.Name = "R_RadGroupBox2"
        Me.R_RadGroupBox2.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox2.R_ConductorSource = Nothing
        Me.R_RadGroupBox2.R_ResourceId = "_TenantList"
        Me.R_RadGroupBox2.Size = New System.Drawing.Size(1084, 423)
        Me.R_RadGroupBox2.TabIndex = 17
        Me.R_RadGroupBox2.Text = "_TenantList"
        '
        'gv2
        '
        Me.gv2.EnableFastScrolling = True
        Me.gv2.Location = New System.Drawing.Point(5, 21)
        '
        'gv2
        '
        Me.gv2.MasterTemplate.AutoGenerateColumns = False
        Me.gv2.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        R_GridViewTextBoxColumn7.FieldName = "_CREFERENCE_DATE"
        R_GridViewTextBoxColumn7.HeaderText = "_CREFERENCE_DATE"
        R_GridViewTextBoxColumn7.IsAutoGenerated = True
        R_GridViewTextBoxColumn7.Name = "_CREFERENCE_DATE"
        R_GridViewTextBoxColumn7.R_ResourceId = "_ReferenceDate"
        R_GridViewTextBoxColumn7.R_UDT = Nothing
        R_GridViewTextBoxColumn7.Width = 200
        R_GridViewTextBoxColumn8.FieldName = "_CREFERENCE_NO"
        R_GridViewTextBoxColumn8.HeaderText = "_CREFERENCE_NO"
        R_GridViewTextBoxColumn8.IsAutoGenerated = True
        R_GridViewTextBoxColumn8.Name = "_CREFERENCE_NO"
        R_GridViewTextBoxColumn8.R_ResourceId = "_ReferenceNo"
        R_GridViewTextBoxColumn8.R_UDT = Nothing
        R_GridViewTextBoxColumn8.Width = 200
        R_GridViewTextBoxColumn9.FieldName = "_CTENANT_NAME"
        R_GridViewTextBoxColumn9.HeaderText = "_CTENANT_NAME"
        R_GridViewTextBoxColumn9.Name = "_CTENANT_NAME"
        R_GridViewTextBoxColumn9.R_ResourceId = "_Tenant"
        R_GridViewTextBoxColumn9.R_UDT = Nothing
        R_GridViewTextBoxColumn9.Width = 215
        R_GridViewTextBoxColumn10.FieldName = "_CTRANSACTION_STATUS"
        R_GridViewTextBoxColumn10.HeaderText = "_CTRANSACTION_STATUS"
        R_GridViewTextBoxColumn10.IsAutoGenerated = True
        R_GridViewTextBoxColumn10.Name = "_CTRANSACTION_STATUS"
        R_GridViewTextBoxColumn10.R_ResourceId = "_TrxStatus"
        R_GridViewTextBoxColumn10.R_UDT = Nothing
        R_GridViewTextBoxColumn10.Width = 200
        R_GridViewTextBoxColumn11.FieldName = "_CAPPROVER_NAME"
        R_GridViewTextBoxColumn11.HeaderText = "_CAPPROVER_NAME"
        R_GridViewTextBoxColumn11.IsAutoGenerated = True
        R_GridViewTextBoxColumn11.Name = "_CAPPROVER_NAME"
        R_GridViewTextBoxColumn11.R_ResourceId = "_Approver"
        R_GridViewTextBoxColumn11.R_UDT = Nothing
        R_GridViewTextBoxColumn11.Width = 110
        R_GridViewTextBoxColumn12.FieldName = "_CCREATE_BY_NAME"
        R_GridViewTextBoxColumn12.HeaderText = "_CCREATE_BY_NAME"
        R_GridViewTextBoxColumn12.IsAutoGenerated = True
        R_GridViewTextBoxColumn12.Name = "_CCREATE_BY_NAME"
        R_GridViewTextBoxColumn12.R_ResourceId = "_CreateBy"
        R_GridViewTextBoxColumn12.R_UDT = Nothing
        R_GridViewTextBoxColumn12.Width = 134
        Me.gv2.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewTextBoxColumn7, R_GridViewTextBoxColumn8, R_GridViewTextBoxColumn9, R_GridViewTextBoxColumn10, R_GridViewTextBoxColumn11, R_GridViewTextBoxColumn12})
        Me.gv2.MasterTemplate.DataSource = Me.bsGrid2
        Me.gv2.MasterTemplate.EnableAlternatingRowColor = True
        Me.gv2.MasterTemplate.EnableFiltering = True
        Me.gv2.MasterTemplate.EnableGrouping = False
        Me.gv2.MasterTemplate.ShowFilteringRow = False
        Me.gv2.MasterTemplate.ShowGroupedColumns = True
        Me.gv2.MasterTemplate.ShowHeaderCellButtons = True
        Me.gv2.Name = "gv2"
        Me.gv2.R_ConductorGridSource = Nothing
        Me.gv2.R_ConductorSource = Nothing
        Me.gv2.R_DataAdded = False
        Me.gv2.R_NewRowText = Nothing
        Me.gv2.ShowHeaderCellButtons = True
        Me.gv2.Size = New System.Drawing.Size(1074, 397)
        Me.gv2.TabIndex = 0
        Me.gv2.Text = "R_RadGridView1"
        '
        'bsGrid2
        '
        Me.bsGrid2.DataSource = GetType(BPI00200Front.BPI00200ServiceRef.BPI00200DTO)
        '
        'btnFind2
        '
        Me.btnFind2.Location = New System.Drawing.Point(595, 29)
        Me.btnFind2.Name = "btnFind2"
        Me.btnFind2.R_ConductorGridSource = Nothing
        Me.btnFind2.R_ConductorSource = Nothing
        Me.btnFind2.R_DescriptionId = Nothing
        Me.btnFind2.R_ResourceId = "_Find"
        Me.btnFind2.Size = New System.Drawing.Size(110, 24)
        Me.btnFind2.TabIndex = 16
        Me.btnFind2.Text = "_Find"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(31, 35)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eFT_Style1
        Me.R_RadLabel3.R_ResourceId = "_TransactionType"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 12
        Me.R_RadLabel3.Text = "_TransactionType"
        '
        'cmbProperty2
        '
        Me.cmbProperty2.DataSource = Me.bsCmbProperty2
        Me.cmbProperty2.DisplayMember = "CNAME"
        Me.cmbProperty2.Location = New System.Drawing.Point(166, 9)
        Me.cmbProperty2.Name = "cmbProperty2"
        Me.cmbProperty2.R_ConductorGridSource = Nothing
        Me.cmbProperty2.R_ConductorSource = Nothing
        Me.cmbProperty2.Size = New System.Drawing.Size(410, 20)
        Me.cmbProperty2.TabIndex = 11
        Me.cmbProperty2.ValueMember = "CCODE"
        '
        'bsCmbProperty2
        '
        Me.bsCmbProperty2.DataSource = GetType(BPI00200Common.BPI00200StreamDTO)
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(31, 11)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eFT_Style1
        Me.R_RadLabel4.R_ResourceId = "_Property"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 10
        Me.R_RadLabel4.Text = "_Property"
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        Me.ErrorProvider.R_ConductorSource = Nothing
        '
        'BPI00200
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.pv)
        Me.Name = "BPI00200"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.pv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pv.ResumeLayout(False)
        Me.pvByTenant.ResumeLayout(False)
        Me.pvByTenant.PerformLayout()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        CType(Me.gv.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenantName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookUpTenant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenantId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvByTransactionType.ResumeLayout(False)
        Me.pvByTransactionType.PerformLayout()
        CType(Me.cmbTransType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbTransType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox2.ResumeLayout(False)
        CType(Me.gv2.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFind2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

End Sub
    Friend WithEvents pv As R_FrontEnd.R_RadPageView
    Friend WithEvents pvByTenant As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnFind As R_FrontEnd.R_RadButton
    Friend WithEvents txtTenantName As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookUpTenant As R_FrontEnd.R_LookUp
    Friend WithEvents txtTenantId As R_FrontEnd.R_RadTextBox
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents gv As R_FrontEnd.R_RadGridView
    Friend WithEvents bsGrid As System.Windows.Forms.BindingSource
    Friend WithEvents ErrorProvider As R_FrontEnd.R_ErrorProvider
    Friend WithEvents pvByTransactionType As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents R_RadGroupBox2 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents gv2 As R_FrontEnd.R_RadGridView
    Friend WithEvents btnFind2 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbProperty2 As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsCmbProperty2 As System.Windows.Forms.BindingSource
    Friend WithEvents cmbTransType As R_FrontEnd.R_RadDropDownList
    Friend WithEvents bsGrid2 As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbTransType As System.Windows.Forms.BindingSource
End Class
