<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01020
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
        Dim R_GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxColumn
        Dim R_GridViewDateTimeColumn1 As R_FrontEnd.R_GridViewDateTimeColumn
        Dim R_GridViewDateTimeColumn2 As R_FrontEnd.R_GridViewDateTimeColumn
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As R_FrontEnd.R_GridViewDecimalColumn = New R_FrontEnd.R_GridViewDecimalColumn()
        Dim R_GridViewLookUpColumn1 As R_FrontEnd.R_GridViewLookUpColumn = New R_FrontEnd.R_GridViewLookUpColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        R_GridViewCheckBoxColumn1 = New R_FrontEnd.R_GridViewCheckBoxColumn()
        R_GridViewDateTimeColumn1 = New R_FrontEnd.R_GridViewDateTimeColumn()
        R_GridViewDateTimeColumn2 = New R_FrontEnd.R_GridViewDateTimeColumn()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtTransCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.bsDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtTransName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.gvTransApprove = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsTransApprovalList = New System.Windows.Forms.BindingSource(Me.components)
        Me.conTransApproval = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsTransApproval = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.gvReplacement = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsListReplacement = New System.Windows.Forms.BindingSource(Me.components)
        Me.conTransReplacement = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.chkReplace = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.txtUserName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.luvUser = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtUser = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.spinSeq = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.spinMinValue = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.cmbDeptCode = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbDept = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.lbl1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnAdd = New R_FrontEnd.R_Add(Me.components)
        Me.btnEdit = New R_FrontEnd.R_Edit(Me.components)
        Me.btnDelete = New R_FrontEnd.R_Delete(Me.components)
        Me.btnSave = New R_FrontEnd.R_Save(Me.components)
        Me.btnCancel = New R_FrontEnd.R_Cancel(Me.components)
        Me.popUpChangeUserSeq = New R_FrontEnd.R_PopUp(Me.components)
        Me.errProvid = New R_FrontEnd.R_ErrorProvider(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTransApprove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTransApprove.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTransApprovalList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conTransApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTransApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.gvReplacement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvReplacement.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsListReplacement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conTransReplacement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReplace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.luvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinSeq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinMinValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDeptCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpChangeUserSeq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(12, 14)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel1.R_ResourceId = "_Transaction Code"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_Transaction Code"
        '
        'txtTransCode
        '
        Me.txtTransCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_cTransactionCode", True))
        Me.txtTransCode.Enabled = False
        Me.txtTransCode.Location = New System.Drawing.Point(141, 12)
        Me.txtTransCode.Name = "txtTransCode"
        Me.txtTransCode.R_ConductorGridSource = Nothing
        Me.txtTransCode.R_ConductorSource = Nothing
        Me.txtTransCode.R_UDT = Nothing
        Me.txtTransCode.Size = New System.Drawing.Size(197, 20)
        Me.txtTransCode.TabIndex = 0
        Me.txtTransCode.TabStop = False
        '
        'bsDetail
        '
        Me.bsDetail.DataSource = GetType(GSM01000Front.GSM01020ServiceRef.GSM01020DTO)
        '
        'txtTransName
        '
        Me.txtTransName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_cTransactionName", True))
        Me.txtTransName.Enabled = False
        Me.txtTransName.Location = New System.Drawing.Point(373, 12)
        Me.txtTransName.Name = "txtTransName"
        Me.txtTransName.R_ConductorGridSource = Nothing
        Me.txtTransName.R_ConductorSource = Nothing
        Me.txtTransName.R_UDT = Nothing
        Me.txtTransName.Size = New System.Drawing.Size(530, 20)
        Me.txtTransName.TabIndex = 1
        Me.txtTransName.TabStop = False
        '
        'gvTransApprove
        '
        Me.gvTransApprove.EnableCustomGrouping = True
        Me.gvTransApprove.EnableCustomSorting = True
        Me.gvTransApprove.Location = New System.Drawing.Point(12, 54)
        '
        '
        '
        Me.gvTransApprove.MasterTemplate.AllowAddNewRow = False
        Me.gvTransApprove.MasterTemplate.AllowDeleteRow = False
        Me.gvTransApprove.MasterTemplate.AllowEditRow = False
        Me.gvTransApprove.MasterTemplate.AutoExpandGroups = True
        Me.gvTransApprove.MasterTemplate.AutoGenerateColumns = False
        Me.gvTransApprove.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "_cDeptName"
        GridViewTextBoxColumn1.HeaderText = "_cDeptName"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "_cDeptName"
        GridViewTextBoxColumn1.R_ResourceId = "_cDeptName"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 62
        GridViewTextBoxColumn2.FieldName = "_cUserName"
        GridViewTextBoxColumn2.HeaderText = "_cUserName"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "_cUserName"
        GridViewTextBoxColumn2.R_ResourceId = "_cUserName"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 123
        GridViewDecimalColumn1.DecimalPlaces = 0
        GridViewDecimalColumn1.FieldName = "_nValue"
        GridViewDecimalColumn1.FormatString = "{0:N0}"
        GridViewDecimalColumn1.HeaderText = "_nValue"
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.Name = "_nValue"
        GridViewDecimalColumn1.R_ResourceId = "_nValue"
        GridViewDecimalColumn1.ThousandsSeparator = True
        GridViewDecimalColumn1.Width = 126
        Me.gvTransApprove.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewDecimalColumn1})
        Me.gvTransApprove.MasterTemplate.DataSource = Me.bsTransApprovalList
        Me.gvTransApprove.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvTransApprove.MasterTemplate.EnableCustomGrouping = True
        Me.gvTransApprove.MasterTemplate.EnableCustomSorting = True
        Me.gvTransApprove.MasterTemplate.EnableFiltering = True
        Me.gvTransApprove.MasterTemplate.ShowFilteringRow = False
        Me.gvTransApprove.MasterTemplate.ShowGroupedColumns = True
        Me.gvTransApprove.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvTransApprove.Name = "gvTransApprove"
        Me.gvTransApprove.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvTransApprove.R_ConductorGridSource = Nothing
        Me.gvTransApprove.R_ConductorSource = Me.conTransApproval
        Me.gvTransApprove.R_DataAdded = False
        Me.gvTransApprove.R_EnableGrouping = True
        Me.gvTransApprove.R_EnableOTHER = True
        Me.gvTransApprove.R_GridType = R_FrontEnd.R_eGridType.ReadOnly
        Me.gvTransApprove.R_NewRowText = Nothing
        Me.gvTransApprove.ShowGroupPanel = False
        Me.gvTransApprove.ShowHeaderCellButtons = True
        Me.gvTransApprove.Size = New System.Drawing.Size(268, 385)
        Me.gvTransApprove.TabIndex = 2
        Me.gvTransApprove.TabStop = False
        Me.gvTransApprove.Text = "R_RadGridView1"
        '
        'bsTransApprovalList
        '
        Me.bsTransApprovalList.DataSource = GetType(GSM01000Front.GSM01020ServiceRef.GSM01020UserAppDTO)
        '
        'conTransApproval
        '
        Me.conTransApproval.R_BindingSource = Me.bsTransApproval
        Me.conTransApproval.R_ConductorParent = Nothing
        Me.conTransApproval.R_IsHeader = True
        Me.conTransApproval.R_RadGroupBox = Nothing
        '
        'bsTransApproval
        '
        Me.bsTransApproval.DataSource = GetType(GSM01000Front.GSM01020ServiceRef.GSM01020DTO)
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.gvReplacement)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.chkReplace)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUserName)
        Me.R_RadGroupBox1.Controls.Add(Me.luvUser)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUser)
        Me.R_RadGroupBox1.Controls.Add(Me.spinSeq)
        Me.R_RadGroupBox1.Controls.Add(Me.spinMinValue)
        Me.R_RadGroupBox1.Controls.Add(Me.cmbDeptCode)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel6)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel5)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel4)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadGroupBox1.Controls.Add(Me.lbl1)
        Me.R_RadGroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox1.HeaderText = ""
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(287, 54)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadGroupBox1.R_ResourceId = Nothing
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(616, 385)
        Me.R_RadGroupBox1.TabIndex = 0
        '
        'gvReplacement
        '
        Me.gvReplacement.Location = New System.Drawing.Point(6, 156)
        '
        '
        '
        Me.gvReplacement.MasterTemplate.AutoGenerateColumns = False
        Me.gvReplacement.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        R_GridViewLookUpColumn1.FieldName = "_cUserReplacement"
        R_GridViewLookUpColumn1.HeaderText = "_cUserReplacement"
        R_GridViewLookUpColumn1.MinWidth = 100
        R_GridViewLookUpColumn1.Name = "_cUserReplacement"
        R_GridViewLookUpColumn1.R_EnableADD = True
        R_GridViewLookUpColumn1.R_ResourceId = "_cUserId"
        R_GridViewLookUpColumn1.R_Title = Nothing
        R_GridViewLookUpColumn1.Width = 104
        GridViewTextBoxColumn3.FieldName = "_cUserName"
        GridViewTextBoxColumn3.HeaderText = "_cUserName"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.MinWidth = 194
        GridViewTextBoxColumn3.Name = "_cUserName"
        GridViewTextBoxColumn3.R_ResourceId = "_cUserName"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 201
        R_GridViewCheckBoxColumn1.FieldName = "_lTemporary"
        R_GridViewCheckBoxColumn1.HeaderText = "_lTemporary"
        R_GridViewCheckBoxColumn1.IsAutoGenerated = True
        R_GridViewCheckBoxColumn1.MinWidth = 75
        R_GridViewCheckBoxColumn1.Name = "_lTemporary"
        R_GridViewCheckBoxColumn1.R_EnableADD = True
        R_GridViewCheckBoxColumn1.R_EnableEDIT = True
        R_GridViewCheckBoxColumn1.R_ResourceId = "_lTemporary"
        R_GridViewCheckBoxColumn1.Width = 78
        R_GridViewDateTimeColumn1.DataType = GetType(System.Nullable(Of Date))
        R_GridViewDateTimeColumn1.ExcelExportType = CType(12, Telerik.WinControls.UI.Export.DisplayFormatType)
        R_GridViewDateTimeColumn1.FieldName = "_dStartDate"
        R_GridViewDateTimeColumn1.FormatString = "{0: M/d/yyyy }"
        R_GridViewDateTimeColumn1.HeaderText = "_dStartDate"
        R_GridViewDateTimeColumn1.IsAutoGenerated = True
        R_GridViewDateTimeColumn1.MinWidth = 100
        R_GridViewDateTimeColumn1.Name = "_dStartDate"
        R_GridViewDateTimeColumn1.R_EnableADD = True
        R_GridViewDateTimeColumn1.R_EnableEDIT = True
        R_GridViewDateTimeColumn1.R_ResourceId = "_dStartDate"
        R_GridViewDateTimeColumn1.Width = 104
        R_GridViewDateTimeColumn2.DataType = GetType(System.Nullable(Of Date))
        R_GridViewDateTimeColumn2.ExcelExportType = CType(12, Telerik.WinControls.UI.Export.DisplayFormatType)
        R_GridViewDateTimeColumn2.FieldName = "_dEndDate"
        R_GridViewDateTimeColumn2.FormatString = "{0: M/d/yyyy }"
        R_GridViewDateTimeColumn2.HeaderText = "_dEndDate"
        R_GridViewDateTimeColumn2.IsAutoGenerated = True
        R_GridViewDateTimeColumn2.MinWidth = 100
        R_GridViewDateTimeColumn2.Name = "_dEndDate"
        R_GridViewDateTimeColumn2.R_EnableADD = True
        R_GridViewDateTimeColumn2.R_EnableEDIT = True
        R_GridViewDateTimeColumn2.R_ResourceId = "_dEndDate"
        R_GridViewDateTimeColumn2.Width = 102
        Me.gvReplacement.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewLookUpColumn1, GridViewTextBoxColumn3, R_GridViewCheckBoxColumn1, R_GridViewDateTimeColumn1, R_GridViewDateTimeColumn2})
        Me.gvReplacement.MasterTemplate.DataSource = Me.bsListReplacement
        Me.gvReplacement.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvReplacement.MasterTemplate.EnableFiltering = True
        Me.gvReplacement.MasterTemplate.EnableGrouping = False
        Me.gvReplacement.MasterTemplate.ShowFilteringRow = False
        Me.gvReplacement.MasterTemplate.ShowGroupedColumns = True
        Me.gvReplacement.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvReplacement.Name = "gvReplacement"
        Me.gvReplacement.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvReplacement.R_ConductorGridSource = Me.conTransReplacement
        Me.gvReplacement.R_ConductorSource = Nothing
        Me.gvReplacement.R_DataAdded = False
        Me.gvReplacement.R_GridType = R_FrontEnd.R_eGridType.GridView
        Me.gvReplacement.R_NewRowText = Nothing
        Me.gvReplacement.ShowHeaderCellButtons = True
        Me.gvReplacement.Size = New System.Drawing.Size(605, 224)
        Me.gvReplacement.TabIndex = 7
        Me.gvReplacement.TabStop = False
        Me.gvReplacement.Text = "R_RadGridView1"
        '
        'bsListReplacement
        '
        Me.bsListReplacement.DataSource = GetType(GSM01000Front.GSM01020ServiceRef.GSM01020UserAppDTO)
        '
        'conTransReplacement
        '
        Me.conTransReplacement.R_ConductorParent = Me.conTransApproval
        Me.conTransReplacement.R_RadGroupBox = Nothing
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(6, 135)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel2.R_ResourceId = "_Replacement"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 6
        Me.R_RadLabel2.Text = "_Replacement"
        '
        'chkReplace
        '
        Me.chkReplace.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkReplace.Location = New System.Drawing.Point(116, 135)
        Me.chkReplace.Name = "chkReplace"
        Me.chkReplace.R_ConductorGridSource = Nothing
        Me.chkReplace.R_ConductorSource = Me.conTransApproval
        Me.chkReplace.R_EnableEDIT = True
        Me.chkReplace.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.chkReplace.R_ResourceId = Nothing
        Me.chkReplace.Size = New System.Drawing.Size(15, 15)
        Me.chkReplace.TabIndex = 5
        '
        'txtUserName
        '
        Me.txtUserName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsTransApproval, "_cUserName", True))
        Me.txtUserName.Enabled = False
        Me.txtUserName.Location = New System.Drawing.Point(227, 83)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.R_ConductorGridSource = Nothing
        Me.txtUserName.R_ConductorSource = Me.conTransApproval
        Me.txtUserName.R_UDT = Nothing
        Me.txtUserName.Size = New System.Drawing.Size(179, 20)
        Me.txtUserName.TabIndex = 3
        '
        'luvUser
        '
        Me.luvUser.Location = New System.Drawing.Point(197, 83)
        Me.luvUser.Name = "luvUser"
        Me.luvUser.R_ConductorGridSource = Nothing
        Me.luvUser.R_ConductorSource = Me.conTransApproval
        Me.luvUser.R_DescriptionId = Nothing
        Me.luvUser.R_EnableADD = True
        Me.luvUser.R_Field_Description = ""
        Me.luvUser.R_Field_Value = ""
        Me.luvUser.R_ResourceId = Nothing
        Me.luvUser.R_TextBox_Description = Nothing
        Me.luvUser.R_TextBox_Value = Nothing
        Me.luvUser.R_Title = Nothing
        Me.luvUser.Size = New System.Drawing.Size(30, 20)
        Me.luvUser.TabIndex = 3
        Me.luvUser.Text = "..."
        '
        'txtUser
        '
        Me.txtUser.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUser.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsTransApproval, "_cUserId", True))
        Me.txtUser.Location = New System.Drawing.Point(116, 84)
        Me.txtUser.MaxLength = 8
        Me.txtUser.Name = "txtUser"
        Me.txtUser.R_ConductorGridSource = Nothing
        Me.txtUser.R_ConductorSource = Me.conTransApproval
        Me.txtUser.R_EnableADD = True
        Me.txtUser.R_UDT = Nothing
        Me.txtUser.Size = New System.Drawing.Size(82, 20)
        Me.txtUser.TabIndex = 2
        '
        'spinSeq
        '
        Me.spinSeq.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsTransApproval, "_iSequence", True))
        Me.spinSeq.Enabled = False
        Me.spinSeq.Location = New System.Drawing.Point(116, 59)
        Me.spinSeq.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.spinSeq.Name = "spinSeq"
        Me.spinSeq.R_ConductorGridSource = Nothing
        Me.spinSeq.R_ConductorSource = Me.conTransApproval
        Me.spinSeq.R_ThousandsSeparator = False
        Me.spinSeq.Size = New System.Drawing.Size(290, 20)
        Me.spinSeq.TabIndex = 1
        Me.spinSeq.TabStop = False
        '
        'spinMinValue
        '
        Me.spinMinValue.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsTransApproval, "_nValue", True))
        Me.spinMinValue.Location = New System.Drawing.Point(116, 108)
        Me.spinMinValue.Maximum = New Decimal(New Integer() {1661992959, 1808227885, 5, 0})
        Me.spinMinValue.Name = "spinMinValue"
        Me.spinMinValue.R_ConductorGridSource = Nothing
        Me.spinMinValue.R_ConductorSource = Me.conTransApproval
        Me.spinMinValue.R_EnableADD = True
        Me.spinMinValue.R_EnableEDIT = True
        Me.spinMinValue.Size = New System.Drawing.Size(290, 20)
        Me.spinMinValue.TabIndex = 4
        Me.spinMinValue.TabStop = False
        Me.spinMinValue.ThousandsSeparator = True
        '
        'cmbDeptCode
        '
        Me.cmbDeptCode.AutoCompleteDisplayMember = "_cDeptCode"
        Me.cmbDeptCode.AutoCompleteValueMember = "_cDeptCode"
        Me.cmbDeptCode.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsTransApproval, "_cDeptCode", True))
        Me.cmbDeptCode.DataSource = Me.bsCmbDept
        Me.cmbDeptCode.DisplayMember = "_cDesc"
        Me.cmbDeptCode.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbDeptCode.Location = New System.Drawing.Point(116, 34)
        Me.cmbDeptCode.Name = "cmbDeptCode"
        Me.cmbDeptCode.R_ConductorGridSource = Nothing
        Me.cmbDeptCode.R_ConductorSource = Me.conTransApproval
        Me.cmbDeptCode.R_EnableADD = True
        Me.cmbDeptCode.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.cmbDeptCode.Size = New System.Drawing.Size(290, 20)
        Me.cmbDeptCode.TabIndex = 0
        Me.cmbDeptCode.ValueMember = "_cCode"
        '
        'bsCmbDept
        '
        Me.bsCmbDept.DataSource = GetType(GSM01000Front.GSM01020ServiceRef.GSM01020CmbDTO)
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(412, 109)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel6.R_ResourceId = "_in local currency"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 2
        Me.R_RadLabel6.Text = "_in local currency"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(6, 109)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel5.R_ResourceId = "_LimitAmount"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 1
        Me.R_RadLabel5.Text = "_LimitAmount"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(6, 85)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel4.R_ResourceId = "_User"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 1
        Me.R_RadLabel4.Text = "_User"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(6, 61)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel3.R_ResourceId = "_Sequence"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 1
        Me.R_RadLabel3.Text = "_Sequence"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = False
        Me.lbl1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lbl1.Location = New System.Drawing.Point(6, 37)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.lbl1.R_ResourceId = "_Department"
        Me.lbl1.Size = New System.Drawing.Size(100, 18)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "_Department"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(287, 446)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.R_ConductorSource = Me.conTransApproval
        Me.btnAdd.R_ResourceId = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(110, 24)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "&Add New"
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.Location = New System.Drawing.Point(403, 446)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.R_ConductorSource = Me.conTransApproval
        Me.btnEdit.R_ResourceId = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(110, 24)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "&Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(519, 446)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.R_ConductorSource = Me.conTransApproval
        Me.btnDelete.R_ResourceId = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(110, 24)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "&Delete"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(677, 445)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.R_ConductorSource = Me.conTransApproval
        Me.btnSave.R_ResourceId = Nothing
        Me.btnSave.Size = New System.Drawing.Size(110, 24)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(793, 445)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorSource = Me.conTransApproval
        Me.btnCancel.R_ResourceId = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'popUpChangeUserSeq
        '
        Me.popUpChangeUserSeq.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.popUpChangeUserSeq.Location = New System.Drawing.Point(12, 445)
        Me.popUpChangeUserSeq.Name = "popUpChangeUserSeq"
        Me.popUpChangeUserSeq.R_ConductorGridSource = Nothing
        Me.popUpChangeUserSeq.R_ConductorSource = Me.conTransApproval
        Me.popUpChangeUserSeq.R_DescriptionId = Nothing
        Me.popUpChangeUserSeq.R_EnableHASDATA = True
        Me.popUpChangeUserSeq.R_ResourceId = "_ChangeUserSequence"
        Me.popUpChangeUserSeq.R_Title = Nothing
        Me.popUpChangeUserSeq.Size = New System.Drawing.Size(138, 24)
        Me.popUpChangeUserSeq.TabIndex = 1
        Me.popUpChangeUserSeq.Text = "_ChangeUserSequence"
        '
        'errProvid
        '
        Me.errProvid.ContainerControl = Me
        Me.errProvid.R_ConductorSource = Me.conTransApproval
        '
        'GSM01020
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(915, 483)
        Me.Controls.Add(Me.popUpChangeUserSeq)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.gvTransApprove)
        Me.Controls.Add(Me.txtTransCode)
        Me.Controls.Add(Me.txtTransName)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GSM01020"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTransApprove.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTransApprove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTransApprovalList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conTransApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTransApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.gvReplacement.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvReplacement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsListReplacement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conTransReplacement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReplace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.luvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinSeq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinMinValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDeptCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpChangeUserSeq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtTransCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtTransName As R_FrontEnd.R_RadTextBox
    Friend WithEvents gvTransApprove As R_FrontEnd.R_RadGridView
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents btnAdd As R_FrontEnd.R_Add
    Friend WithEvents btnEdit As R_FrontEnd.R_Edit
    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents btnSave As R_FrontEnd.R_Save
    Friend WithEvents btnCancel As R_FrontEnd.R_Cancel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents lbl1 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbDeptCode As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsTransApprovalList As System.Windows.Forms.BindingSource
    Friend WithEvents bsTransApproval As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbDept As System.Windows.Forms.BindingSource
    Friend WithEvents conTransApproval As R_FrontEnd.R_Conductor
    Friend WithEvents spinMinValue As R_FrontEnd.R_RadSpinEditor
    Friend WithEvents bsDetail As System.Windows.Forms.BindingSource
    Friend WithEvents spinSeq As R_FrontEnd.R_RadSpinEditor
    Friend WithEvents popUpChangeUserSeq As R_FrontEnd.R_PopUp
    Friend WithEvents luvUser As R_FrontEnd.R_LookUp
    Friend WithEvents txtUser As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUserName As R_FrontEnd.R_RadTextBox
    Friend WithEvents errProvid As R_FrontEnd.R_ErrorProvider
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents chkReplace As R_FrontEnd.R_RadCheckBox
    Friend WithEvents gvReplacement As R_FrontEnd.R_RadGridView
    Friend WithEvents bsListReplacement As System.Windows.Forms.BindingSource
    Friend WithEvents conTransReplacement As R_FrontEnd.R_ConductorGrid
End Class
