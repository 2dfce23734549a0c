<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GST0220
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
        Me.R_RadGridView1 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsUserExceptionSecurityPolicyList = New System.Windows.Forms.BindingSource(Me.components)
        Me.rcUserExceptionSecurityPolicy = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsUserExceptionSecurityPolicy = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_Add1 = New R_FrontEnd.R_Add(Me.components)
        Me.R_Edit1 = New R_FrontEnd.R_Edit(Me.components)
        Me.R_Delete1 = New R_FrontEnd.R_Delete(Me.components)
        Me.R_Save1 = New R_FrontEnd.R_Save(Me.components)
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel(Me.components)
        Me.rrgbPasswordExpirationOption = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.rrlNextPasswordChange = New R_FrontEnd.R_RadLabel(Me.components)
        Me.rrdtpNextPasswordChange = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.rrsePasswordExpirationEvery = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.R_RadLabel11 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.rrrbPasswordExpirationAtCertainDayOfMonth = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rrsePasswordExpirationAtCertainDayOfMonth = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.rrrbPasswordExpirationAfter = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.rrsePasswordExpirationAfter = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.rrcbPasswordExpiration = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.bsUser = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadDropDownList1 = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.R_RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsUserExceptionSecurityPolicyList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rcUserExceptionSecurityPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsUserExceptionSecurityPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Add1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Delete1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrgbPasswordExpirationOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rrgbPasswordExpirationOption.SuspendLayout()
        CType(Me.rrlNextPasswordChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrdtpNextPasswordChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrsePasswordExpirationEvery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrrbPasswordExpirationAtCertainDayOfMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrsePasswordExpirationAtCertainDayOfMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrrbPasswordExpirationAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrsePasswordExpirationAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbPasswordExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGridView1
        '
        Me.R_RadGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R_RadGridView1.Location = New System.Drawing.Point(12, 12)
        '
        '
        '
        Me.R_RadGridView1.MasterTemplate.AllowAddNewRow = False
        Me.R_RadGridView1.MasterTemplate.AllowColumnReorder = False
        Me.R_RadGridView1.MasterTemplate.AllowDeleteRow = False
        Me.R_RadGridView1.MasterTemplate.AllowEditRow = False
        Me.R_RadGridView1.MasterTemplate.AutoGenerateColumns = False
        Me.R_RadGridView1.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        R_GridViewTextBoxColumn1.FieldName = "_CUSER_ID"
        R_GridViewTextBoxColumn1.HeaderText = "User name"
        R_GridViewTextBoxColumn1.Name = "_CUSER_ID"
        R_GridViewTextBoxColumn1.R_ResourceId = Nothing
        R_GridViewTextBoxColumn1.R_UDT = Nothing
        R_GridViewTextBoxColumn1.Width = 1098
        Me.R_RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewTextBoxColumn1})
        Me.R_RadGridView1.MasterTemplate.DataSource = Me.bsUserExceptionSecurityPolicyList
        Me.R_RadGridView1.MasterTemplate.EnableAlternatingRowColor = True
        Me.R_RadGridView1.MasterTemplate.EnableFiltering = True
        Me.R_RadGridView1.MasterTemplate.EnableGrouping = False
        Me.R_RadGridView1.MasterTemplate.ShowFilteringRow = False
        Me.R_RadGridView1.MasterTemplate.ShowGroupedColumns = True
        Me.R_RadGridView1.MasterTemplate.ShowHeaderCellButtons = True
        Me.R_RadGridView1.Name = "R_RadGridView1"
        Me.R_RadGridView1.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.R_RadGridView1.R_ConductorGridSource = Nothing
        Me.R_RadGridView1.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.R_RadGridView1.R_DataAdded = False
        Me.R_RadGridView1.R_GridType = R_FrontEnd.R_eGridType.eReadOnly
        Me.R_RadGridView1.R_NewRowText = Nothing
        Me.R_RadGridView1.ReadOnly = True
        Me.R_RadGridView1.ShowHeaderCellButtons = True
        Me.R_RadGridView1.Size = New System.Drawing.Size(1118, 273)
        Me.R_RadGridView1.TabIndex = 7
        Me.R_RadGridView1.Text = "R_RadGridView1"
        '
        'bsUserExceptionSecurityPolicyList
        '
        Me.bsUserExceptionSecurityPolicyList.DataSource = GetType(SAM01400Front.GST0220ServiceRef.GST0220DTO)
        '
        'rcUserExceptionSecurityPolicy
        '
        Me.rcUserExceptionSecurityPolicy.R_BindingSource = Me.bsUserExceptionSecurityPolicy
        Me.rcUserExceptionSecurityPolicy.R_ConductorParent = Nothing
        Me.rcUserExceptionSecurityPolicy.R_IsHeader = True
        Me.rcUserExceptionSecurityPolicy.R_RadGroupBox = Nothing
        '
        'bsUserExceptionSecurityPolicy
        '
        Me.bsUserExceptionSecurityPolicy.DataSource = GetType(SAM01400Front.GST0220ServiceRef.GST0220DTO)
        '
        'R_Add1
        '
        Me.R_Add1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Add1.Location = New System.Drawing.Point(12, 291)
        Me.R_Add1.Name = "R_Add1"
        Me.R_Add1.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.R_Add1.R_ResourceId = Nothing
        Me.R_Add1.Size = New System.Drawing.Size(110, 24)
        Me.R_Add1.TabIndex = 8
        Me.R_Add1.Text = "&Add New"
        '
        'R_Edit1
        '
        Me.R_Edit1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Edit1.Location = New System.Drawing.Point(128, 291)
        Me.R_Edit1.Name = "R_Edit1"
        Me.R_Edit1.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.R_Edit1.R_ResourceId = Nothing
        Me.R_Edit1.Size = New System.Drawing.Size(110, 24)
        Me.R_Edit1.TabIndex = 9
        Me.R_Edit1.Text = "&Edit"
        '
        'R_Delete1
        '
        Me.R_Delete1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Delete1.Location = New System.Drawing.Point(256, 291)
        Me.R_Delete1.Name = "R_Delete1"
        Me.R_Delete1.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.R_Delete1.R_ResourceId = Nothing
        Me.R_Delete1.Size = New System.Drawing.Size(110, 24)
        Me.R_Delete1.TabIndex = 10
        Me.R_Delete1.Text = "&Delete"
        '
        'R_Save1
        '
        Me.R_Save1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R_Save1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Save1.Location = New System.Drawing.Point(904, 291)
        Me.R_Save1.Name = "R_Save1"
        Me.R_Save1.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.R_Save1.R_ResourceId = Nothing
        Me.R_Save1.Size = New System.Drawing.Size(110, 24)
        Me.R_Save1.TabIndex = 11
        Me.R_Save1.Text = "&Save"
        '
        'R_Cancel1
        '
        Me.R_Cancel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(1020, 291)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(110, 24)
        Me.R_Cancel1.TabIndex = 12
        Me.R_Cancel1.Text = "&Cancel"
        '
        'rrgbPasswordExpirationOption
        '
        Me.rrgbPasswordExpirationOption.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rrgbPasswordExpirationOption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.rrlNextPasswordChange)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.rrdtpNextPasswordChange)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.rrsePasswordExpirationEvery)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.R_RadLabel11)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.R_RadLabel8)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.rrrbPasswordExpirationAtCertainDayOfMonth)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.rrsePasswordExpirationAtCertainDayOfMonth)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.rrrbPasswordExpirationAfter)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.R_RadLabel3)
        Me.rrgbPasswordExpirationOption.Controls.Add(Me.rrsePasswordExpirationAfter)
        Me.rrgbPasswordExpirationOption.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrgbPasswordExpirationOption.HeaderText = "Option"
        Me.rrgbPasswordExpirationOption.Location = New System.Drawing.Point(26, 369)
        Me.rrgbPasswordExpirationOption.Name = "rrgbPasswordExpirationOption"
        Me.rrgbPasswordExpirationOption.R_ConductorGridSource = Nothing
        Me.rrgbPasswordExpirationOption.R_ConductorSource = Nothing
        Me.rrgbPasswordExpirationOption.R_FontType = Nothing
        Me.rrgbPasswordExpirationOption.R_ResourceId = Nothing
        Me.rrgbPasswordExpirationOption.Size = New System.Drawing.Size(1104, 66)
        Me.rrgbPasswordExpirationOption.TabIndex = 14
        Me.rrgbPasswordExpirationOption.Text = "Option"
        '
        'rrlNextPasswordChange
        '
        Me.rrlNextPasswordChange.AutoSize = False
        Me.rrlNextPasswordChange.Enabled = False
        Me.rrlNextPasswordChange.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrlNextPasswordChange.Location = New System.Drawing.Point(495, 40)
        Me.rrlNextPasswordChange.Name = "rrlNextPasswordChange"
        Me.rrlNextPasswordChange.R_FontType = Nothing
        Me.rrlNextPasswordChange.R_ResourceId = Nothing
        Me.rrlNextPasswordChange.Size = New System.Drawing.Size(125, 18)
        Me.rrlNextPasswordChange.TabIndex = 32
        Me.rrlNextPasswordChange.Text = "Next password change"
        Me.rrlNextPasswordChange.Visible = False
        '
        'rrdtpNextPasswordChange
        '
        Me.rrdtpNextPasswordChange.CustomFormat = "dd MMM yyyy"
        Me.rrdtpNextPasswordChange.Enabled = False
        Me.rrdtpNextPasswordChange.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.rrdtpNextPasswordChange.Location = New System.Drawing.Point(626, 38)
        Me.rrdtpNextPasswordChange.Name = "rrdtpNextPasswordChange"
        Me.rrdtpNextPasswordChange.NullText = "No date selected"
        Me.rrdtpNextPasswordChange.R_ConductorGridSource = Nothing
        Me.rrdtpNextPasswordChange.R_ConductorSource = Nothing
        Me.rrdtpNextPasswordChange.Size = New System.Drawing.Size(123, 20)
        Me.rrdtpNextPasswordChange.TabIndex = 31
        Me.rrdtpNextPasswordChange.TabStop = False
        Me.rrdtpNextPasswordChange.Text = "07 Jul 2015"
        Me.rrdtpNextPasswordChange.Value = New Date(2015, 7, 7, 16, 29, 1, 123)
        Me.rrdtpNextPasswordChange.Visible = False
        '
        'rrsePasswordExpirationEvery
        '
        Me.rrsePasswordExpirationEvery.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsUserExceptionSecurityPolicy, "_IMAXIMUM_PASSWORD_AGE_MONTH", True))
        Me.rrsePasswordExpirationEvery.Location = New System.Drawing.Point(317, 39)
        Me.rrsePasswordExpirationEvery.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrsePasswordExpirationEvery.Name = "rrsePasswordExpirationEvery"
        Me.rrsePasswordExpirationEvery.R_ConductorGridSource = Nothing
        Me.rrsePasswordExpirationEvery.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.rrsePasswordExpirationEvery.R_EnableADD = True
        Me.rrsePasswordExpirationEvery.R_EnableEDIT = True
        Me.rrsePasswordExpirationEvery.Size = New System.Drawing.Size(100, 20)
        Me.rrsePasswordExpirationEvery.TabIndex = 9
        Me.rrsePasswordExpirationEvery.TabStop = False
        Me.rrsePasswordExpirationEvery.ThousandsSeparator = True
        '
        'R_RadLabel11
        '
        Me.R_RadLabel11.AutoSize = False
        Me.R_RadLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel11.Location = New System.Drawing.Point(269, 40)
        Me.R_RadLabel11.Name = "R_RadLabel11"
        Me.R_RadLabel11.R_FontType = Nothing
        Me.R_RadLabel11.R_ResourceId = Nothing
        Me.R_RadLabel11.Size = New System.Drawing.Size(42, 18)
        Me.R_RadLabel11.TabIndex = 10
        Me.R_RadLabel11.Text = "every"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(423, 40)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = Nothing
        Me.R_RadLabel8.R_ResourceId = Nothing
        Me.R_RadLabel8.Size = New System.Drawing.Size(66, 18)
        Me.R_RadLabel8.TabIndex = 9
        Me.R_RadLabel8.Text = "month"
        '
        'rrrbPasswordExpirationAtCertainDayOfMonth
        '
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.Location = New System.Drawing.Point(5, 40)
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.Name = "rrrbPasswordExpirationAtCertainDayOfMonth"
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_ConductorGridSource = Nothing
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_EnableADD = True
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_EnableEDIT = True
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_FontType = Nothing
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_ResourceId = Nothing
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.Size = New System.Drawing.Size(140, 18)
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.TabIndex = 1
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.TabStop = False
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.Text = "At certain day of month"
        '
        'rrsePasswordExpirationAtCertainDayOfMonth
        '
        Me.rrsePasswordExpirationAtCertainDayOfMonth.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsUserExceptionSecurityPolicy, "_IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH", True))
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Location = New System.Drawing.Point(163, 39)
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Maximum = New Decimal(New Integer() {28, 0, 0, 0})
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Name = "rrsePasswordExpirationAtCertainDayOfMonth"
        Me.rrsePasswordExpirationAtCertainDayOfMonth.R_ConductorGridSource = Nothing
        Me.rrsePasswordExpirationAtCertainDayOfMonth.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.rrsePasswordExpirationAtCertainDayOfMonth.R_EnableADD = True
        Me.rrsePasswordExpirationAtCertainDayOfMonth.R_EnableEDIT = True
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Size = New System.Drawing.Size(100, 20)
        Me.rrsePasswordExpirationAtCertainDayOfMonth.TabIndex = 8
        Me.rrsePasswordExpirationAtCertainDayOfMonth.TabStop = False
        Me.rrsePasswordExpirationAtCertainDayOfMonth.ThousandsSeparator = True
        '
        'rrrbPasswordExpirationAfter
        '
        Me.rrrbPasswordExpirationAfter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rrrbPasswordExpirationAfter.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrrbPasswordExpirationAfter.Location = New System.Drawing.Point(5, 18)
        Me.rrrbPasswordExpirationAfter.Name = "rrrbPasswordExpirationAfter"
        Me.rrrbPasswordExpirationAfter.R_ConductorGridSource = Nothing
        Me.rrrbPasswordExpirationAfter.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.rrrbPasswordExpirationAfter.R_EnableADD = True
        Me.rrrbPasswordExpirationAfter.R_EnableEDIT = True
        Me.rrrbPasswordExpirationAfter.R_FontType = Nothing
        Me.rrrbPasswordExpirationAfter.R_ResourceId = Nothing
        Me.rrrbPasswordExpirationAfter.Size = New System.Drawing.Size(46, 18)
        Me.rrrbPasswordExpirationAfter.TabIndex = 0
        Me.rrrbPasswordExpirationAfter.Text = "After"
        Me.rrrbPasswordExpirationAfter.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(267, 19)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = Nothing
        Me.R_RadLabel3.R_ResourceId = Nothing
        Me.R_RadLabel3.Size = New System.Drawing.Size(237, 18)
        Me.R_RadLabel3.TabIndex = 7
        Me.R_RadLabel3.Text = "days since last successful password changed"
        '
        'rrsePasswordExpirationAfter
        '
        Me.rrsePasswordExpirationAfter.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsUserExceptionSecurityPolicy, "_IMAXIMUM_PASSWORD_AGE_DAYS", True))
        Me.rrsePasswordExpirationAfter.Location = New System.Drawing.Point(163, 17)
        Me.rrsePasswordExpirationAfter.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrsePasswordExpirationAfter.Name = "rrsePasswordExpirationAfter"
        Me.rrsePasswordExpirationAfter.R_ConductorGridSource = Nothing
        Me.rrsePasswordExpirationAfter.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.rrsePasswordExpirationAfter.R_EnableADD = True
        Me.rrsePasswordExpirationAfter.R_EnableEDIT = True
        Me.rrsePasswordExpirationAfter.Size = New System.Drawing.Size(100, 20)
        Me.rrsePasswordExpirationAfter.TabIndex = 5
        Me.rrsePasswordExpirationAfter.TabStop = False
        Me.rrsePasswordExpirationAfter.ThousandsSeparator = True
        '
        'rrcbPasswordExpiration
        '
        Me.rrcbPasswordExpiration.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsUserExceptionSecurityPolicy, "_LMAXIMUM_PASSWORD_AGE", True))
        Me.rrcbPasswordExpiration.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbPasswordExpiration.Location = New System.Drawing.Point(12, 345)
        Me.rrcbPasswordExpiration.Name = "rrcbPasswordExpiration"
        Me.rrcbPasswordExpiration.R_ConductorGridSource = Nothing
        Me.rrcbPasswordExpiration.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.rrcbPasswordExpiration.R_EnableADD = True
        Me.rrcbPasswordExpiration.R_EnableEDIT = True
        Me.rrcbPasswordExpiration.R_FontType = Nothing
        Me.rrcbPasswordExpiration.R_ResourceId = Nothing
        Me.rrcbPasswordExpiration.Size = New System.Drawing.Size(122, 18)
        Me.rrcbPasswordExpiration.TabIndex = 13
        Me.rrcbPasswordExpiration.Text = "Password expiration"
        '
        'bsUser
        '
        Me.bsUser.DataSource = GetType(SAM01400Front.GST0220ServiceRef.GST0220UserDTO)
        '
        'R_RadDropDownList1
        '
        Me.R_RadDropDownList1.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsUserExceptionSecurityPolicy, "_CUSER_ID", True))
        Me.R_RadDropDownList1.DataSource = Me.bsUser
        Me.R_RadDropDownList1.DisplayMember = "_CUSER_NAME"
        Me.R_RadDropDownList1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadDropDownList1.Location = New System.Drawing.Point(118, 321)
        Me.R_RadDropDownList1.Name = "R_RadDropDownList1"
        Me.R_RadDropDownList1.R_ConductorGridSource = Nothing
        Me.R_RadDropDownList1.R_ConductorSource = Me.rcUserExceptionSecurityPolicy
        Me.R_RadDropDownList1.R_EnableADD = True
        Me.R_RadDropDownList1.R_EnableEDIT = True
        Me.R_RadDropDownList1.R_FontType = Nothing
        Me.R_RadDropDownList1.Size = New System.Drawing.Size(657, 20)
        Me.R_RadDropDownList1.TabIndex = 15
        Me.R_RadDropDownList1.Text = "R_RadDropDownList1"
        Me.R_RadDropDownList1.ValueMember = "_CUSER_ID"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(12, 321)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = Nothing
        Me.R_RadLabel1.R_ResourceId = Nothing
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 16
        Me.R_RadLabel1.Text = "User name"
        '
        'GST0220
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.R_RadDropDownList1)
        Me.Controls.Add(Me.rrgbPasswordExpirationOption)
        Me.Controls.Add(Me.rrcbPasswordExpiration)
        Me.Controls.Add(Me.R_Cancel1)
        Me.Controls.Add(Me.R_Edit1)
        Me.Controls.Add(Me.R_Save1)
        Me.Controls.Add(Me.R_Delete1)
        Me.Controls.Add(Me.R_Add1)
        Me.Controls.Add(Me.R_RadGridView1)
        Me.Name = "GST0220"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "User Exception Security Policy"
        CType(Me.R_RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsUserExceptionSecurityPolicyList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rcUserExceptionSecurityPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsUserExceptionSecurityPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Add1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Delete1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrgbPasswordExpirationOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rrgbPasswordExpirationOption.ResumeLayout(False)
        Me.rrgbPasswordExpirationOption.PerformLayout()
        CType(Me.rrlNextPasswordChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrdtpNextPasswordChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrsePasswordExpirationEvery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrrbPasswordExpirationAtCertainDayOfMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrsePasswordExpirationAtCertainDayOfMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrrbPasswordExpirationAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrsePasswordExpirationAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbPasswordExpiration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadGridView1 As R_FrontEnd.R_RadGridView
    Friend WithEvents R_Add1 As R_FrontEnd.R_Add
    Friend WithEvents R_Edit1 As R_FrontEnd.R_Edit
    Friend WithEvents rcUserExceptionSecurityPolicy As R_FrontEnd.R_Conductor
    Friend WithEvents R_Delete1 As R_FrontEnd.R_Delete
    Friend WithEvents R_Save1 As R_FrontEnd.R_Save
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents rrgbPasswordExpirationOption As R_FrontEnd.R_RadGroupBox
    Friend WithEvents rrsePasswordExpirationEvery As R_FrontEnd.R_RadSpinEditor
    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents rrrbPasswordExpirationAtCertainDayOfMonth As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rrsePasswordExpirationAtCertainDayOfMonth As R_FrontEnd.R_RadSpinEditor
    Friend WithEvents rrrbPasswordExpirationAfter As R_FrontEnd.R_RadRadioButton
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents rrsePasswordExpirationAfter As R_FrontEnd.R_RadSpinEditor
    Friend WithEvents rrcbPasswordExpiration As R_FrontEnd.R_RadCheckBox
    Friend WithEvents rrlNextPasswordChange As R_FrontEnd.R_RadLabel
    Friend WithEvents rrdtpNextPasswordChange As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents bsUserExceptionSecurityPolicy As System.Windows.Forms.BindingSource
    Friend WithEvents bsUserExceptionSecurityPolicyList As System.Windows.Forms.BindingSource
    Friend WithEvents bsUser As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadDropDownList1 As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
End Class
