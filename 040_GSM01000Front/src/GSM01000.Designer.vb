Partial Class GSM01000
    Inherits R_FrontEnd.R_FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.conGSM01000 = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsGSM01000 = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.R_RadGroupBox3 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.gbApproval = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.grp1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.txtAPI = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel15 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel16 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtUrl = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.grp2 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.lbApproval = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cmbByDept1 = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbByDept1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.lbDept = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cmbApprovalMode = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbApprovalMode = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel13 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbUseThird = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbEnableApproval = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.txtUpdateDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUpdateBy = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtTransCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtTransName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadGroupBox2 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.R_RadLabel14 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cmbDelPrefix = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbDelPrefix = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbDelLength = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbDelLength = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbDelPeriod = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbDelPeriod = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbDelTransCode = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbPeriodMode = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbDelDept = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbDelDept = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbShowTransCode = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadGroupBox5 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.lblLength = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadGroupBox4 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.lblExampleFormat = New R_FrontEnd.R_RadLabel(Me.components)
        Me.spinLength = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.spinSeq4 = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.spinSeq3 = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.spinSeq2 = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.spinSeq1 = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.cmbPeriodMode = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.cmbByDept = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbByDept = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtSuffix = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPrefix = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel10 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbIncremental = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.bsCmbDelTransCode = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnEdit = New R_FrontEnd.R_Edit(Me.components)
        Me.btnSave = New R_FrontEnd.R_Save(Me.components)
        Me.btnCancel = New R_FrontEnd.R_Cancel(Me.components)
        Me.btnNumbering = New R_FrontEnd.R_Detail(Me.components)
        Me.btnApproval = New R_FrontEnd.R_Detail(Me.components)
        Me.btnParameter = New R_FrontEnd.R_Detail(Me.components)
        Me.gvTransCode = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGSM01000List = New System.Windows.Forms.BindingSource(Me.components)
        Me.errProvider = New R_FrontEnd.R_ErrorProvider(Me.components)
        Me.btnDeptList = New R_FrontEnd.R_PopUp(Me.components)
        Me.btnGenerate = New R_FrontEnd.R_RadButton(Me.components)
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel11 = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.conGSM01000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGSM01000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.R_RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox3.SuspendLayout()
        CType(Me.gbApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbApproval.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.grp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp1.SuspendLayout()
        CType(Me.txtAPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUrl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp2.SuspendLayout()
        CType(Me.lbApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbByDept1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbByDept1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbApprovalMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbApprovalMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbUseThird, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEnableApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox2.SuspendLayout()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDelPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbDelPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDelLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbDelLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDelPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbDelPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDelTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbPeriodMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDelDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbDelDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbShowTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox5.SuspendLayout()
        CType(Me.lblLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox4.SuspendLayout()
        CType(Me.lblExampleFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinSeq4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinSeq3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinSeq2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinSeq1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPeriodMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbByDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbByDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuffix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbIncremental, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbDelTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNumbering, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTransCode.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGSM01000List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeptList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnGenerate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'conGSM01000
        '
        Me.conGSM01000.R_BindingSource = Me.bsGSM01000
        Me.conGSM01000.R_ConductorParent = Nothing
        Me.conGSM01000.R_IsHeader = True
        Me.conGSM01000.R_RadGroupBox = Nothing
        '
        'bsGSM01000
        '
        Me.bsGSM01000.DataSource = GetType(Global.GSM01000Front.GSM01000ServiceRef.GSM01000DTO)
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadGroupBox3)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUpdateDate)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUpdateBy)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.txtTransCode)
        Me.R_RadGroupBox1.Controls.Add(Me.txtTransName)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadGroupBox2)
        Me.R_RadGroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox1.HeaderText = ""
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(326, 50)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadGroupBox1.R_ResourceId = Nothing
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(913, 480)
        Me.R_RadGroupBox1.TabIndex = 0
        '
        'R_RadGroupBox3
        '
        Me.R_RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox3.Controls.Add(Me.gbApproval)
        Me.R_RadGroupBox3.Controls.Add(Me.cbEnableApproval)
        Me.R_RadGroupBox3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox3.HeaderText = ""
        Me.R_RadGroupBox3.Location = New System.Drawing.Point(15, 296)
        Me.R_RadGroupBox3.Name = "R_RadGroupBox3"
        Me.R_RadGroupBox3.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox3.R_ConductorSource = Nothing
        Me.R_RadGroupBox3.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadGroupBox3.R_ResourceId = Nothing
        Me.R_RadGroupBox3.Size = New System.Drawing.Size(893, 153)
        Me.R_RadGroupBox3.TabIndex = 1
        '
        'gbApproval
        '
        Me.gbApproval.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.gbApproval.Controls.Add(Me.FlowLayoutPanel1)
        Me.gbApproval.Controls.Add(Me.R_RadLabel13)
        Me.gbApproval.Controls.Add(Me.cbUseThird)
        Me.gbApproval.HeaderText = ""
        Me.gbApproval.Location = New System.Drawing.Point(19, 28)
        Me.gbApproval.Name = "gbApproval"
        Me.gbApproval.R_ConductorGridSource = Nothing
        Me.gbApproval.R_ConductorSource = Nothing
        Me.gbApproval.R_ResourceId = Nothing
        Me.gbApproval.Size = New System.Drawing.Size(344, 109)
        Me.gbApproval.TabIndex = 8
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.grp1)
        Me.FlowLayoutPanel1.Controls.Add(Me.grp2)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(9, 26)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(319, 78)
        Me.FlowLayoutPanel1.TabIndex = 9
        '
        'grp1
        '
        Me.grp1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grp1.Controls.Add(Me.txtAPI)
        Me.grp1.Controls.Add(Me.R_RadLabel15)
        Me.grp1.Controls.Add(Me.R_RadLabel16)
        Me.grp1.Controls.Add(Me.txtUrl)
        Me.grp1.HeaderText = ""
        Me.grp1.Location = New System.Drawing.Point(3, 3)
        Me.grp1.Name = "grp1"
        Me.grp1.R_ConductorGridSource = Nothing
        Me.grp1.R_ConductorSource = Nothing
        Me.grp1.R_ResourceId = Nothing
        Me.grp1.Size = New System.Drawing.Size(287, 47)
        Me.grp1.TabIndex = 10
        '
        'txtAPI
        '
        Me.txtAPI.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsGSM01000, "_CTHIRD_PARTY_API_URL", True))
        Me.txtAPI.Location = New System.Drawing.Point(122, 3)
        Me.txtAPI.Name = "txtAPI"
        Me.txtAPI.R_ConductorGridSource = Nothing
        Me.txtAPI.R_ConductorSource = Me.conGSM01000
        Me.txtAPI.R_EnableADD = True
        Me.txtAPI.R_EnableEDIT = True
        Me.txtAPI.R_UDT = Nothing
        Me.txtAPI.Size = New System.Drawing.Size(156, 20)
        Me.txtAPI.TabIndex = 9
        '
        'R_RadLabel15
        '
        Me.R_RadLabel15.AutoSize = False
        Me.R_RadLabel15.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel15.Location = New System.Drawing.Point(3, 5)
        Me.R_RadLabel15.Name = "R_RadLabel15"
        Me.R_RadLabel15.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel15.R_ResourceId = "Third Party API URL"
        Me.R_RadLabel15.Size = New System.Drawing.Size(115, 18)
        Me.R_RadLabel15.TabIndex = 6
        Me.R_RadLabel15.Text = "Third Party API URL"
        '
        'R_RadLabel16
        '
        Me.R_RadLabel16.AutoSize = False
        Me.R_RadLabel16.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel16.Location = New System.Drawing.Point(3, 26)
        Me.R_RadLabel16.Name = "R_RadLabel16"
        Me.R_RadLabel16.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel16.R_ResourceId = "Third Party URL"
        Me.R_RadLabel16.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel16.TabIndex = 8
        Me.R_RadLabel16.Text = "Third Party URL"
        '
        'txtUrl
        '
        Me.txtUrl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsGSM01000, "_CTHIRD_PARTY_VIEW_URL", True))
        Me.txtUrl.Location = New System.Drawing.Point(122, 24)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.R_ConductorGridSource = Nothing
        Me.txtUrl.R_ConductorSource = Me.conGSM01000
        Me.txtUrl.R_EnableADD = True
        Me.txtUrl.R_EnableEDIT = True
        Me.txtUrl.R_UDT = Nothing
        Me.txtUrl.Size = New System.Drawing.Size(156, 20)
        Me.txtUrl.TabIndex = 7
        '
        'grp2
        '
        Me.grp2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grp2.Controls.Add(Me.lbApproval)
        Me.grp2.Controls.Add(Me.cmbByDept1)
        Me.grp2.Controls.Add(Me.lbDept)
        Me.grp2.Controls.Add(Me.cmbApprovalMode)
        Me.grp2.HeaderText = ""
        Me.grp2.Location = New System.Drawing.Point(3, 56)
        Me.grp2.Name = "grp2"
        Me.grp2.R_ConductorGridSource = Nothing
        Me.grp2.R_ConductorSource = Nothing
        Me.grp2.R_ResourceId = Nothing
        Me.grp2.Size = New System.Drawing.Size(313, 47)
        Me.grp2.TabIndex = 10
        '
        'lbApproval
        '
        Me.lbApproval.AutoSize = False
        Me.lbApproval.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lbApproval.Location = New System.Drawing.Point(5, 5)
        Me.lbApproval.Name = "lbApproval"
        Me.lbApproval.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.lbApproval.R_ResourceId = "_Approval Mode *"
        Me.lbApproval.Size = New System.Drawing.Size(100, 18)
        Me.lbApproval.TabIndex = 4
        Me.lbApproval.Text = "_Approval Mode *"
        '
        'cmbByDept1
        '
        Me.cmbByDept1.AutoCompleteDisplayMember = "_cmbDesc"
        Me.cmbByDept1.AutoCompleteValueMember = "_lcmbCode"
        Me.cmbByDept1.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_lApprovalDept", True))
        Me.cmbByDept1.DataSource = Me.bsCmbByDept1
        Me.cmbByDept1.DisplayMember = "_cDesc"
        Me.cmbByDept1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbByDept1.Location = New System.Drawing.Point(155, 24)
        Me.cmbByDept1.Name = "cmbByDept1"
        Me.cmbByDept1.R_ConductorGridSource = Nothing
        Me.cmbByDept1.R_ConductorSource = Me.conGSM01000
        Me.cmbByDept1.R_EnableADD = True
        Me.cmbByDept1.R_EnableEDIT = True
        Me.cmbByDept1.Size = New System.Drawing.Size(156, 20)
        Me.cmbByDept1.TabIndex = 3
        Me.cmbByDept1.ValueMember = "_lCode"
        '
        'bsCmbByDept1
        '
        Me.bsCmbByDept1.DataSource = GetType(Global.GSM01000Front.GSM01000ServiceRef.GSM01000CmbDTO)
        '
        'lbDept
        '
        Me.lbDept.AutoSize = False
        Me.lbDept.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lbDept.Location = New System.Drawing.Point(5, 24)
        Me.lbDept.Name = "lbDept"
        Me.lbDept.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.lbDept.R_ResourceId = "_By Department *"
        Me.lbDept.Size = New System.Drawing.Size(100, 18)
        Me.lbDept.TabIndex = 4
        Me.lbDept.Text = "_By Department *"
        '
        'cmbApprovalMode
        '
        Me.cmbApprovalMode.AutoCompleteDisplayMember = "_cmbDesc"
        Me.cmbApprovalMode.AutoCompleteValueMember = "_cmbCode"
        Me.cmbApprovalMode.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_cApprovalMode", True))
        Me.cmbApprovalMode.DataSource = Me.bsCmbApprovalMode
        Me.cmbApprovalMode.DisplayMember = "_cDesc"
        Me.cmbApprovalMode.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbApprovalMode.Location = New System.Drawing.Point(155, 3)
        Me.cmbApprovalMode.Name = "cmbApprovalMode"
        Me.cmbApprovalMode.R_ConductorGridSource = Nothing
        Me.cmbApprovalMode.R_ConductorSource = Me.conGSM01000
        Me.cmbApprovalMode.R_EnableADD = True
        Me.cmbApprovalMode.R_EnableEDIT = True
        Me.cmbApprovalMode.Size = New System.Drawing.Size(156, 20)
        Me.cmbApprovalMode.TabIndex = 2
        Me.cmbApprovalMode.ValueMember = "_cCode"
        '
        'bsCmbApprovalMode
        '
        Me.bsCmbApprovalMode.DataSource = GetType(Global.GSM01000Front.GSM01000ServiceRef.GSM01000CmbDTO)
        '
        'R_RadLabel13
        '
        Me.R_RadLabel13.AutoSize = False
        Me.R_RadLabel13.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel13.Location = New System.Drawing.Point(11, 5)
        Me.R_RadLabel13.Name = "R_RadLabel13"
        Me.R_RadLabel13.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel13.R_ResourceId = "_Use Third Party"
        Me.R_RadLabel13.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel13.TabIndex = 5
        Me.R_RadLabel13.Text = "_Use Third Party"
        '
        'cbUseThird
        '
        Me.cbUseThird.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsGSM01000, "_lUseThirdParty", True))
        Me.cbUseThird.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbUseThird.Location = New System.Drawing.Point(161, 5)
        Me.cbUseThird.Name = "cbUseThird"
        Me.cbUseThird.R_ConductorGridSource = Nothing
        Me.cbUseThird.R_ConductorSource = Me.conGSM01000
        Me.cbUseThird.R_EnableADD = True
        Me.cbUseThird.R_EnableEDIT = True
        Me.cbUseThird.R_ResourceId = ""
        Me.cbUseThird.Size = New System.Drawing.Size(15, 15)
        Me.cbUseThird.TabIndex = 1
        '
        'cbEnableApproval
        '
        Me.cbEnableApproval.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsGSM01000, "_lApprovalFlag", True))
        Me.cbEnableApproval.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbEnableApproval.Location = New System.Drawing.Point(19, 4)
        Me.cbEnableApproval.Name = "cbEnableApproval"
        Me.cbEnableApproval.R_ConductorGridSource = Nothing
        Me.cbEnableApproval.R_ConductorSource = Me.conGSM01000
        Me.cbEnableApproval.R_EnableADD = True
        Me.cbEnableApproval.R_EnableEDIT = True
        Me.cbEnableApproval.R_ResourceId = "_Enable Approval Process"
        Me.cbEnableApproval.Size = New System.Drawing.Size(150, 18)
        Me.cbEnableApproval.TabIndex = 0
        Me.cbEnableApproval.Text = "_Enable Approval Process"
        '
        'txtUpdateDate
        '
        Me.txtUpdateDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsGSM01000, "_dUpdateDate", True))
        Me.txtUpdateDate.Enabled = False
        Me.txtUpdateDate.Location = New System.Drawing.Point(585, 455)
        Me.txtUpdateDate.Name = "txtUpdateDate"
        Me.txtUpdateDate.R_ConductorGridSource = Nothing
        Me.txtUpdateDate.R_ConductorSource = Me.conGSM01000
        Me.txtUpdateDate.R_EnableADD = True
        Me.txtUpdateDate.R_UDT = Nothing
        Me.txtUpdateDate.Size = New System.Drawing.Size(142, 20)
        Me.txtUpdateDate.TabIndex = 88
        Me.txtUpdateDate.TabStop = False
        '
        'txtUpdateBy
        '
        Me.txtUpdateBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsGSM01000, "_cUpdateBy", True))
        Me.txtUpdateBy.Enabled = False
        Me.txtUpdateBy.Location = New System.Drawing.Point(140, 455)
        Me.txtUpdateBy.Name = "txtUpdateBy"
        Me.txtUpdateBy.R_ConductorGridSource = Nothing
        Me.txtUpdateBy.R_ConductorSource = Me.conGSM01000
        Me.txtUpdateBy.R_EnableADD = True
        Me.txtUpdateBy.R_UDT = Nothing
        Me.txtUpdateBy.Size = New System.Drawing.Size(142, 20)
        Me.txtUpdateBy.TabIndex = 77
        Me.txtUpdateBy.TabStop = False
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(479, 457)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel3.R_ResourceId = "_Update Date"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 3
        Me.R_RadLabel3.Text = "_Update Date"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(34, 457)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel2.R_ResourceId = "_Update By"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 2
        Me.R_RadLabel2.Text = "_Update By"
        '
        'txtTransCode
        '
        Me.txtTransCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsGSM01000, "_cTransactionCode", True))
        Me.txtTransCode.Enabled = False
        Me.txtTransCode.Location = New System.Drawing.Point(170, 12)
        Me.txtTransCode.Name = "txtTransCode"
        Me.txtTransCode.R_ConductorGridSource = Nothing
        Me.txtTransCode.R_ConductorSource = Me.conGSM01000
        Me.txtTransCode.R_EnableADD = True
        Me.txtTransCode.R_UDT = Nothing
        Me.txtTransCode.Size = New System.Drawing.Size(156, 20)
        Me.txtTransCode.TabIndex = 0
        Me.txtTransCode.TabStop = False
        '
        'txtTransName
        '
        Me.txtTransName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsGSM01000, "_cTransactionName", True))
        Me.txtTransName.Enabled = False
        Me.txtTransName.Location = New System.Drawing.Point(332, 12)
        Me.txtTransName.Name = "txtTransName"
        Me.txtTransName.R_ConductorGridSource = Nothing
        Me.txtTransName.R_ConductorSource = Me.conGSM01000
        Me.txtTransName.R_EnableADD = True
        Me.txtTransName.R_UDT = Nothing
        Me.txtTransName.Size = New System.Drawing.Size(409, 20)
        Me.txtTransName.TabIndex = 1
        Me.txtTransName.TabStop = False
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(38, 12)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel1.R_ResourceId = "_Transaction Code"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 1
        Me.R_RadLabel1.Text = "_Transaction Code"
        '
        'R_RadGroupBox2
        '
        Me.R_RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel14)
        Me.R_RadGroupBox2.Controls.Add(Me.cmbDelPrefix)
        Me.R_RadGroupBox2.Controls.Add(Me.cmbDelLength)
        Me.R_RadGroupBox2.Controls.Add(Me.cmbDelPeriod)
        Me.R_RadGroupBox2.Controls.Add(Me.cmbDelTransCode)
        Me.R_RadGroupBox2.Controls.Add(Me.cmbDelDept)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel5)
        Me.R_RadGroupBox2.Controls.Add(Me.cbShowTransCode)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadGroupBox5)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadGroupBox4)
        Me.R_RadGroupBox2.Controls.Add(Me.spinLength)
        Me.R_RadGroupBox2.Controls.Add(Me.spinSeq4)
        Me.R_RadGroupBox2.Controls.Add(Me.spinSeq3)
        Me.R_RadGroupBox2.Controls.Add(Me.spinSeq2)
        Me.R_RadGroupBox2.Controls.Add(Me.spinSeq1)
        Me.R_RadGroupBox2.Controls.Add(Me.cmbPeriodMode)
        Me.R_RadGroupBox2.Controls.Add(Me.cmbByDept)
        Me.R_RadGroupBox2.Controls.Add(Me.txtSuffix)
        Me.R_RadGroupBox2.Controls.Add(Me.txtPrefix)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel10)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel8)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel7)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel6)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel9)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel4)
        Me.R_RadGroupBox2.Controls.Add(Me.cbIncremental)
        Me.R_RadGroupBox2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox2.HeaderText = ""
        Me.R_RadGroupBox2.Location = New System.Drawing.Point(15, 38)
        Me.R_RadGroupBox2.Name = "R_RadGroupBox2"
        Me.R_RadGroupBox2.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox2.R_ConductorSource = Me.conGSM01000
        Me.R_RadGroupBox2.R_EnableEDIT = True
        Me.R_RadGroupBox2.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadGroupBox2.R_ResourceId = Nothing
        Me.R_RadGroupBox2.Size = New System.Drawing.Size(893, 252)
        Me.R_RadGroupBox2.TabIndex = 0
        '
        'R_RadLabel14
        '
        Me.R_RadLabel14.AutoSize = False
        Me.R_RadLabel14.Font = New System.Drawing.Font("Calibri", 18.0!)
        Me.R_RadLabel14.Location = New System.Drawing.Point(578, 200)
        Me.R_RadLabel14.Name = "R_RadLabel14"
        Me.R_RadLabel14.R_FontType = CType(2, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel14.R_ResourceId = "_Max30"
        Me.R_RadLabel14.Size = New System.Drawing.Size(134, 28)
        Me.R_RadLabel14.TabIndex = 27
        Me.R_RadLabel14.Text = "_Max30"
        '
        'cmbDelPrefix
        '
        Me.cmbDelPrefix.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_cPrefixDelim", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbDelPrefix.DataSource = Me.bsCmbDelPrefix
        Me.cmbDelPrefix.DisplayMember = "CNAME"
        Me.cmbDelPrefix.Enabled = False
        Me.cmbDelPrefix.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbDelPrefix.Location = New System.Drawing.Point(380, 145)
        Me.cmbDelPrefix.Name = "cmbDelPrefix"
        Me.cmbDelPrefix.R_ConductorGridSource = Nothing
        Me.cmbDelPrefix.R_ConductorSource = Me.conGSM01000
        Me.cmbDelPrefix.Size = New System.Drawing.Size(70, 20)
        Me.cmbDelPrefix.TabIndex = 10
        Me.cmbDelPrefix.ValueMember = "CCODE"
        '
        'bsCmbDelPrefix
        '
        Me.bsCmbDelPrefix.DataSource = GetType(Global.GSM01000Common.GSM01000CommonDTO)
        '
        'cmbDelLength
        '
        Me.cmbDelLength.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_cNumberDelim", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbDelLength.DataSource = Me.bsCmbDelLength
        Me.cmbDelLength.DisplayMember = "CNAME"
        Me.cmbDelLength.Enabled = False
        Me.cmbDelLength.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbDelLength.Location = New System.Drawing.Point(380, 120)
        Me.cmbDelLength.Name = "cmbDelLength"
        Me.cmbDelLength.R_ConductorGridSource = Nothing
        Me.cmbDelLength.R_ConductorSource = Me.conGSM01000
        Me.cmbDelLength.Size = New System.Drawing.Size(70, 20)
        Me.cmbDelLength.TabIndex = 8
        Me.cmbDelLength.ValueMember = "CCODE"
        '
        'bsCmbDelLength
        '
        Me.bsCmbDelLength.DataSource = GetType(Global.GSM01000Common.GSM01000CommonDTO)
        '
        'cmbDelPeriod
        '
        Me.cmbDelPeriod.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_cPeriodDelim", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbDelPeriod.DataSource = Me.bsCmbDelPeriod
        Me.cmbDelPeriod.DisplayMember = "CNAME"
        Me.cmbDelPeriod.Enabled = False
        Me.cmbDelPeriod.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbDelPeriod.Location = New System.Drawing.Point(380, 95)
        Me.cmbDelPeriod.Name = "cmbDelPeriod"
        Me.cmbDelPeriod.R_ConductorGridSource = Nothing
        Me.cmbDelPeriod.R_ConductorSource = Me.conGSM01000
        Me.cmbDelPeriod.Size = New System.Drawing.Size(70, 20)
        Me.cmbDelPeriod.TabIndex = 6
        Me.cmbDelPeriod.ValueMember = "CCODE"
        '
        'bsCmbDelPeriod
        '
        Me.bsCmbDelPeriod.DataSource = GetType(Global.GSM01000Common.GSM01000CommonDTO)
        '
        'cmbDelTransCode
        '
        Me.cmbDelTransCode.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_cTransDelim", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbDelTransCode.DataSource = Me.bsCmbDelTransCode
        Me.cmbDelTransCode.DisplayMember = "CNAME"
        Me.cmbDelTransCode.Enabled = False
        Me.cmbDelTransCode.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbDelTransCode.Location = New System.Drawing.Point(380, 70)
        Me.cmbDelTransCode.Name = "cmbDelTransCode"
        Me.cmbDelTransCode.R_ConductorGridSource = Nothing
        Me.cmbDelTransCode.R_ConductorSource = Me.conGSM01000
        Me.cmbDelTransCode.Size = New System.Drawing.Size(70, 20)
        Me.cmbDelTransCode.TabIndex = 4
        Me.cmbDelTransCode.ValueMember = "CCODE"
        '
        'bsCmbPeriodMode
        '
        Me.bsCmbPeriodMode.DataSource = GetType(Global.GSM01000Front.GSM01000ServiceRef.GSM01000CmbDTO)
        '
        'cmbDelDept
        '
        Me.cmbDelDept.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_cDeptDelim", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbDelDept.DataSource = Me.bsCmbDelDept
        Me.cmbDelDept.DisplayMember = "CNAME"
        Me.cmbDelDept.Enabled = False
        Me.cmbDelDept.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbDelDept.Location = New System.Drawing.Point(380, 45)
        Me.cmbDelDept.Name = "cmbDelDept"
        Me.cmbDelDept.R_ConductorGridSource = Nothing
        Me.cmbDelDept.R_ConductorSource = Me.conGSM01000
        Me.cmbDelDept.Size = New System.Drawing.Size(70, 20)
        Me.cmbDelDept.TabIndex = 2
        Me.cmbDelDept.ValueMember = "CCODE"
        '
        'bsCmbDelDept
        '
        Me.bsCmbDelDept.DataSource = GetType(Global.GSM01000Common.GSM01000CommonDTO)
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(380, 20)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel5.R_ResourceId = "_Delimiter"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 26
        Me.R_RadLabel5.Text = "_Delimiter"
        '
        'cbShowTransCode
        '
        Me.cbShowTransCode.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsGSM01000, "_lTransactionMode", True))
        Me.cbShowTransCode.Enabled = False
        Me.cbShowTransCode.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbShowTransCode.Location = New System.Drawing.Point(38, 70)
        Me.cbShowTransCode.Name = "cbShowTransCode"
        Me.cbShowTransCode.R_ConductorGridSource = Nothing
        Me.cbShowTransCode.R_ConductorSource = Me.conGSM01000
        Me.cbShowTransCode.R_ResourceId = "_Show Transaction Code *"
        Me.cbShowTransCode.Size = New System.Drawing.Size(153, 18)
        Me.cbShowTransCode.TabIndex = 3
        Me.cbShowTransCode.Text = "_Show Transaction Code *"
        '
        'R_RadGroupBox5
        '
        Me.R_RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox5.Controls.Add(Me.lblLength)
        Me.R_RadGroupBox5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox5.HeaderText = ""
        Me.R_RadGroupBox5.Location = New System.Drawing.Point(503, 195)
        Me.R_RadGroupBox5.Name = "R_RadGroupBox5"
        Me.R_RadGroupBox5.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox5.R_ConductorSource = Nothing
        Me.R_RadGroupBox5.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadGroupBox5.R_ResourceId = Nothing
        Me.R_RadGroupBox5.Size = New System.Drawing.Size(55, 37)
        Me.R_RadGroupBox5.TabIndex = 24
        '
        'lblLength
        '
        Me.lblLength.AutoSize = False
        Me.lblLength.Font = New System.Drawing.Font("Calibri", 18.0!)
        Me.lblLength.Location = New System.Drawing.Point(2, 3)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.R_FontType = CType(2, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.lblLength.R_ResourceId = Nothing
        Me.lblLength.Size = New System.Drawing.Size(47, 28)
        Me.lblLength.TabIndex = 21
        '
        'R_RadGroupBox4
        '
        Me.R_RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox4.Controls.Add(Me.lblExampleFormat)
        Me.R_RadGroupBox4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox4.HeaderText = ""
        Me.R_RadGroupBox4.Location = New System.Drawing.Point(23, 195)
        Me.R_RadGroupBox4.Name = "R_RadGroupBox4"
        Me.R_RadGroupBox4.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox4.R_ConductorSource = Nothing
        Me.R_RadGroupBox4.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadGroupBox4.R_ResourceId = Nothing
        Me.R_RadGroupBox4.Size = New System.Drawing.Size(478, 37)
        Me.R_RadGroupBox4.TabIndex = 23
        '
        'lblExampleFormat
        '
        Me.lblExampleFormat.AutoSize = False
        Me.lblExampleFormat.Font = New System.Drawing.Font("Calibri", 18.0!)
        Me.lblExampleFormat.Location = New System.Drawing.Point(5, 5)
        Me.lblExampleFormat.Name = "lblExampleFormat"
        Me.lblExampleFormat.R_FontType = CType(2, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.lblExampleFormat.R_ResourceId = Nothing
        Me.lblExampleFormat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExampleFormat.Size = New System.Drawing.Size(468, 28)
        Me.lblExampleFormat.TabIndex = 20
        '
        'spinLength
        '
        Me.spinLength.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsGSM01000, "_iNumberLength", True))
        Me.spinLength.Enabled = False
        Me.spinLength.Location = New System.Drawing.Point(197, 120)
        Me.spinLength.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.spinLength.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.spinLength.Name = "spinLength"
        Me.spinLength.R_ConductorGridSource = Nothing
        Me.spinLength.R_ConductorSource = Me.conGSM01000
        Me.spinLength.R_ThousandsSeparator = False
        Me.spinLength.Size = New System.Drawing.Size(60, 20)
        Me.spinLength.TabIndex = 7
        Me.spinLength.TabStop = False
        Me.spinLength.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'spinSeq4
        '
        Me.spinSeq4.Location = New System.Drawing.Point(615, 120)
        Me.spinSeq4.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.spinSeq4.Name = "spinSeq4"
        Me.spinSeq4.R_ConductorGridSource = Nothing
        Me.spinSeq4.R_ConductorSource = Me.conGSM01000
        Me.spinSeq4.R_EnableEDIT = True
        Me.spinSeq4.R_ThousandsSeparator = False
        Me.spinSeq4.Size = New System.Drawing.Size(55, 20)
        Me.spinSeq4.TabIndex = 15
        Me.spinSeq4.TabStop = False
        '
        'spinSeq3
        '
        Me.spinSeq3.Enabled = False
        Me.spinSeq3.Location = New System.Drawing.Point(615, 95)
        Me.spinSeq3.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.spinSeq3.Name = "spinSeq3"
        Me.spinSeq3.R_ConductorGridSource = Nothing
        Me.spinSeq3.R_ConductorSource = Me.conGSM01000
        Me.spinSeq3.R_ThousandsSeparator = False
        Me.spinSeq3.Size = New System.Drawing.Size(55, 20)
        Me.spinSeq3.TabIndex = 14
        Me.spinSeq3.TabStop = False
        '
        'spinSeq2
        '
        Me.spinSeq2.Enabled = False
        Me.spinSeq2.Location = New System.Drawing.Point(615, 70)
        Me.spinSeq2.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.spinSeq2.Name = "spinSeq2"
        Me.spinSeq2.R_ConductorGridSource = Nothing
        Me.spinSeq2.R_ConductorSource = Me.conGSM01000
        Me.spinSeq2.R_ThousandsSeparator = False
        Me.spinSeq2.Size = New System.Drawing.Size(55, 20)
        Me.spinSeq2.TabIndex = 13
        Me.spinSeq2.TabStop = False
        '
        'spinSeq1
        '
        Me.spinSeq1.Enabled = False
        Me.spinSeq1.Location = New System.Drawing.Point(615, 45)
        Me.spinSeq1.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.spinSeq1.Name = "spinSeq1"
        Me.spinSeq1.R_ConductorGridSource = Nothing
        Me.spinSeq1.R_ConductorSource = Me.conGSM01000
        Me.spinSeq1.R_ThousandsSeparator = False
        Me.spinSeq1.Size = New System.Drawing.Size(55, 20)
        Me.spinSeq1.TabIndex = 12
        Me.spinSeq1.TabStop = False
        '
        'cmbPeriodMode
        '
        Me.cmbPeriodMode.AutoCompleteDisplayMember = "_cmbDesc"
        Me.cmbPeriodMode.AutoCompleteValueMember = "_cmbCode"
        Me.cmbPeriodMode.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_cPeriodMode", True))
        Me.cmbPeriodMode.DataSource = Me.bsCmbPeriodMode
        Me.cmbPeriodMode.DisplayMember = "_cDesc"
        Me.cmbPeriodMode.Enabled = False
        Me.cmbPeriodMode.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbPeriodMode.Location = New System.Drawing.Point(197, 95)
        Me.cmbPeriodMode.Name = "cmbPeriodMode"
        Me.cmbPeriodMode.R_ConductorGridSource = Nothing
        Me.cmbPeriodMode.R_ConductorSource = Me.conGSM01000
        Me.cmbPeriodMode.Size = New System.Drawing.Size(156, 20)
        Me.cmbPeriodMode.TabIndex = 5
        Me.cmbPeriodMode.ValueMember = "_cCode"
        '
        'cmbByDept
        '
        Me.cmbByDept.AutoCompleteDisplayMember = "_cmbDesc"
        Me.cmbByDept.AutoCompleteValueMember = "_lcmbCode"
        Me.cmbByDept.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsGSM01000, "_lDeptMode", True))
        Me.cmbByDept.DataSource = Me.bsCmbByDept
        Me.cmbByDept.DisplayMember = "_cDesc"
        Me.cmbByDept.Enabled = False
        Me.cmbByDept.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbByDept.Location = New System.Drawing.Point(197, 45)
        Me.cmbByDept.Name = "cmbByDept"
        Me.cmbByDept.R_ConductorGridSource = Nothing
        Me.cmbByDept.R_ConductorSource = Me.conGSM01000
        Me.cmbByDept.Size = New System.Drawing.Size(156, 20)
        Me.cmbByDept.TabIndex = 1
        Me.cmbByDept.Text = " "
        Me.cmbByDept.ValueMember = "_lCode"
        '
        'bsCmbByDept
        '
        Me.bsCmbByDept.DataSource = GetType(Global.GSM01000Front.GSM01000ServiceRef.GSM01000CmbDTO)
        '
        'txtSuffix
        '
        Me.txtSuffix.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsGSM01000, "_cSuffix", True))
        Me.txtSuffix.Enabled = False
        Me.txtSuffix.Location = New System.Drawing.Point(197, 170)
        Me.txtSuffix.MaxLength = 29
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.R_ConductorGridSource = Nothing
        Me.txtSuffix.R_ConductorSource = Me.conGSM01000
        Me.txtSuffix.R_UDT = Nothing
        Me.txtSuffix.Size = New System.Drawing.Size(156, 20)
        Me.txtSuffix.TabIndex = 11
        '
        'txtPrefix
        '
        Me.txtPrefix.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsGSM01000, "_cPrefix", True))
        Me.txtPrefix.Enabled = False
        Me.txtPrefix.Location = New System.Drawing.Point(197, 145)
        Me.txtPrefix.MaxLength = 29
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.R_ConductorGridSource = Nothing
        Me.txtPrefix.R_ConductorSource = Me.conGSM01000
        Me.txtPrefix.R_UDT = Nothing
        Me.txtPrefix.Size = New System.Drawing.Size(156, 20)
        Me.txtPrefix.TabIndex = 9
        '
        'R_RadLabel10
        '
        Me.R_RadLabel10.AutoSize = False
        Me.R_RadLabel10.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel10.Location = New System.Drawing.Point(613, 20)
        Me.R_RadLabel10.Name = "R_RadLabel10"
        Me.R_RadLabel10.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel10.R_ResourceId = "_Sequence"
        Me.R_RadLabel10.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel10.TabIndex = 4
        Me.R_RadLabel10.Text = "_Sequence"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(38, 170)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel8.R_ResourceId = "_Suffix"
        Me.R_RadLabel8.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel8.TabIndex = 3
        Me.R_RadLabel8.Text = "_Suffix"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(38, 145)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel7.R_ResourceId = "_Prefix"
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 3
        Me.R_RadLabel7.Text = "_Prefix"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(38, 95)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel6.R_ResourceId = "_Period Mode *"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 3
        Me.R_RadLabel6.Text = "_Period Mode *"
        '
        'R_RadLabel9
        '
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(38, 120)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel9.R_ResourceId = "_Length of Number *"
        Me.R_RadLabel9.Size = New System.Drawing.Size(150, 18)
        Me.R_RadLabel9.TabIndex = 3
        Me.R_RadLabel9.Text = "_Length of Number *"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(38, 45)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel4.R_ResourceId = "_By Department *"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 3
        Me.R_RadLabel4.Text = "_By Department *"
        '
        'cbIncremental
        '
        Me.cbIncremental.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsGSM01000, "_lIncrementFlag", True))
        Me.cbIncremental.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbIncremental.Location = New System.Drawing.Point(23, 20)
        Me.cbIncremental.Name = "cbIncremental"
        Me.cbIncremental.R_ConductorGridSource = Nothing
        Me.cbIncremental.R_ConductorSource = Me.conGSM01000
        Me.cbIncremental.R_EnableADD = True
        Me.cbIncremental.R_EnableEDIT = True
        Me.cbIncremental.R_ResourceId = "_Enable Incremental Document (Numbering) "
        Me.cbIncremental.Size = New System.Drawing.Size(249, 18)
        Me.cbIncremental.TabIndex = 0
        Me.cbIncremental.Text = "_Enable Incremental Document (Numbering) "
        '
        'bsCmbDelTransCode
        '
        Me.bsCmbDelTransCode.DataSource = GetType(Global.GSM01000Common.GSM01000CommonDTO)
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.Location = New System.Drawing.Point(326, 536)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.R_ConductorSource = Me.conGSM01000
        Me.btnEdit.R_ResourceId = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(90, 24)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "&Edit"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(1013, 536)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.R_ConductorSource = Me.conGSM01000
        Me.btnSave.R_ResourceId = Nothing
        Me.btnSave.Size = New System.Drawing.Size(110, 24)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(1129, 536)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorSource = Me.conGSM01000
        Me.btnCancel.R_ResourceId = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'btnNumbering
        '
        Me.btnNumbering.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnNumbering.Location = New System.Drawing.Point(421, 536)
        Me.btnNumbering.Name = "btnNumbering"
        Me.btnNumbering.R_ConductorGridSource = Nothing
        Me.btnNumbering.R_ConductorSource = Nothing
        Me.btnNumbering.R_DescriptionId = Nothing
        Me.btnNumbering.R_ResourceId = "_Numbering"
        Me.btnNumbering.R_Title = ""
        Me.btnNumbering.Size = New System.Drawing.Size(90, 24)
        Me.btnNumbering.TabIndex = 2
        Me.btnNumbering.Text = "_Numbering"
        '
        'btnApproval
        '
        Me.btnApproval.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnApproval.Location = New System.Drawing.Point(516, 536)
        Me.btnApproval.Name = "btnApproval"
        Me.btnApproval.R_ConductorGridSource = Nothing
        Me.btnApproval.R_ConductorSource = Nothing
        Me.btnApproval.R_DescriptionId = Nothing
        Me.btnApproval.R_ResourceId = "_ApprovedBy"
        Me.btnApproval.R_Title = ""
        Me.btnApproval.Size = New System.Drawing.Size(90, 24)
        Me.btnApproval.TabIndex = 3
        Me.btnApproval.Text = "_ApprovedBy"
        '
        'btnParameter
        '
        Me.btnParameter.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnParameter.Location = New System.Drawing.Point(706, 536)
        Me.btnParameter.Name = "btnParameter"
        Me.btnParameter.R_ConductorGridSource = Nothing
        Me.btnParameter.R_ConductorSource = Me.conGSM01000
        Me.btnParameter.R_DescriptionId = Nothing
        Me.btnParameter.R_EnableOTHER = True
        Me.btnParameter.R_ResourceId = "_Parameters"
        Me.btnParameter.R_Title = ""
        Me.btnParameter.Size = New System.Drawing.Size(90, 24)
        Me.btnParameter.TabIndex = 4
        Me.btnParameter.Text = "_Parameters"
        '
        'gvTransCode
        '
        Me.gvTransCode.EnableCustomGrouping = True
        Me.gvTransCode.EnableCustomSorting = True
        Me.gvTransCode.EnableFastScrolling = True
        Me.gvTransCode.Location = New System.Drawing.Point(13, 50)
        '
        '
        '
        Me.gvTransCode.MasterTemplate.AllowAddNewRow = False
        Me.gvTransCode.MasterTemplate.AllowDeleteRow = False
        Me.gvTransCode.MasterTemplate.AllowEditRow = False
        Me.gvTransCode.MasterTemplate.AutoExpandGroups = True
        Me.gvTransCode.MasterTemplate.AutoGenerateColumns = False
        Me.gvTransCode.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "_cModuleName"
        GridViewTextBoxColumn1.HeaderText = "_cModuleName"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "_cModuleName"
        GridViewTextBoxColumn1.R_ResourceId = "_cModuleName"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 96
        GridViewTextBoxColumn2.FieldName = "_cTransactionCode"
        GridViewTextBoxColumn2.HeaderText = "_cTransactionCode"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "_cTransactionCode"
        GridViewTextBoxColumn2.R_ResourceId = "_cTransactionCode"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 145
        GridViewTextBoxColumn3.FieldName = "_cTransactionName"
        GridViewTextBoxColumn3.HeaderText = "_cTransactionName"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "_cTransactionName"
        GridViewTextBoxColumn3.R_ResourceId = "_cTransactionName"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 143
        Me.gvTransCode.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
        Me.gvTransCode.MasterTemplate.DataSource = Me.bsGSM01000List
        Me.gvTransCode.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvTransCode.MasterTemplate.EnableCustomGrouping = True
        Me.gvTransCode.MasterTemplate.EnableCustomSorting = True
        Me.gvTransCode.MasterTemplate.EnableFiltering = True
        Me.gvTransCode.MasterTemplate.ShowFilteringRow = False
        Me.gvTransCode.MasterTemplate.ShowGroupedColumns = True
        Me.gvTransCode.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvTransCode.Name = "gvTransCode"
        Me.gvTransCode.R_ConductorGridSource = Nothing
        Me.gvTransCode.R_ConductorSource = Me.conGSM01000
        Me.gvTransCode.R_DataAdded = False
        Me.gvTransCode.R_EnableGrouping = True
        Me.gvTransCode.R_EnableOTHER = True
        Me.gvTransCode.R_GridType = R_FrontEnd.R_eGridType.R_OtherGrid
        Me.gvTransCode.R_NewRowText = Nothing
        Me.gvTransCode.ShowGroupPanel = False
        Me.gvTransCode.ShowHeaderCellButtons = True
        Me.gvTransCode.Size = New System.Drawing.Size(307, 509)
        Me.gvTransCode.TabIndex = 7
        Me.gvTransCode.TabStop = False
        Me.gvTransCode.Text = "R_RadGridView1"
        '
        'bsGSM01000List
        '
        Me.bsGSM01000List.DataSource = GetType(Global.GSM01000Front.GSM01000StreamingServiceRef.GSM01000TransProfileDTO)
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        Me.errProvider.R_ConductorSource = Nothing
        Me.errProvider.RightToLeft = True
        '
        'btnDeptList
        '
        Me.btnDeptList.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDeptList.Location = New System.Drawing.Point(611, 536)
        Me.btnDeptList.Name = "btnDeptList"
        Me.btnDeptList.R_ConductorGridSource = Nothing
        Me.btnDeptList.R_ConductorSource = Me.conGSM01000
        Me.btnDeptList.R_DescriptionId = Nothing
        Me.btnDeptList.R_EnableHASDATA = True
        Me.btnDeptList.R_ResourceId = Nothing
        Me.btnDeptList.R_Title = Nothing
        Me.btnDeptList.Size = New System.Drawing.Size(90, 24)
        Me.btnDeptList.TabIndex = 9
        Me.btnDeptList.Text = "Department List"
        '
        'btnGenerate
        '
        Me.btnGenerate.Location = New System.Drawing.Point(802, 536)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.R_ConductorGridSource = Nothing
        Me.btnGenerate.R_ConductorSource = Me.conGSM01000
        Me.btnGenerate.R_DescriptionId = Nothing
        Me.btnGenerate.R_EnableOTHER = True
        Me.btnGenerate.R_ResourceId = "_GenerateDefaultNumberingFormat"
        Me.btnGenerate.Size = New System.Drawing.Size(205, 24)
        Me.btnGenerate.TabIndex = 10
        Me.btnGenerate.Text = "_GenerateDefaultNumberingFormat"
        '
        'cmbProperty
        '
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CDESC"
        Me.cmbProperty.Location = New System.Drawing.Point(475, 16)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Nothing
        Me.cmbProperty.Size = New System.Drawing.Size(335, 20)
        Me.cmbProperty.TabIndex = 28
        Me.cmbProperty.ValueMember = "CCODE"
        '
        'bsCmbProperty
        '
        Me.bsCmbProperty.DataSource = GetType(Global.GSM01000Common.GSM01000CommonDTO)
        '
        'R_RadLabel11
        '
        Me.R_RadLabel11.AutoSize = False
        Me.R_RadLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel11.Location = New System.Drawing.Point(369, 16)
        Me.R_RadLabel11.Name = "R_RadLabel11"
        Me.R_RadLabel11.R_FontType = CType(0, R_FrontEnd.R_FontTypeEnumeration.eFontType)
        Me.R_RadLabel11.R_ResourceId = "_Property"
        Me.R_RadLabel11.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel11.TabIndex = 27
        Me.R_RadLabel11.Text = "_Property"
        '
        'GSM01000
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.cmbProperty)
        Me.Controls.Add(Me.R_RadLabel11)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.btnDeptList)
        Me.Controls.Add(Me.gvTransCode)
        Me.Controls.Add(Me.btnParameter)
        Me.Controls.Add(Me.btnApproval)
        Me.Controls.Add(Me.btnNumbering)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Name = "GSM01000"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.conGSM01000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGSM01000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.R_RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox3.ResumeLayout(False)
        Me.R_RadGroupBox3.PerformLayout()
        CType(Me.gbApproval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbApproval.ResumeLayout(False)
        Me.gbApproval.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.grp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp1.ResumeLayout(False)
        Me.grp1.PerformLayout()
        CType(Me.txtAPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUrl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp2.ResumeLayout(False)
        Me.grp2.PerformLayout()
        CType(Me.lbApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbByDept1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbByDept1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbApprovalMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbApprovalMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbUseThird, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEnableApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox2.ResumeLayout(False)
        Me.R_RadGroupBox2.PerformLayout()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDelPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbDelPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDelLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbDelLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDelPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbDelPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDelTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbPeriodMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDelDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbDelDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbShowTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox5.ResumeLayout(False)
        CType(Me.lblLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox4.ResumeLayout(False)
        CType(Me.lblExampleFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinSeq4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinSeq3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinSeq2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinSeq1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPeriodMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbByDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbByDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuffix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbIncremental, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbDelTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNumbering, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTransCode.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGSM01000List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeptList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnGenerate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
