Partial Class GST0210
    Inherits R_FrontEnd.R_FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim R_GridViewTextBoxColumn19 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadGridView1 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsCompanyExceptionSecurityPolicyList = New System.Windows.Forms.BindingSource(Me.components)
        Me.rcCompanyExceptionSecurityPolicy = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsCompanyExceptionSecurityPolicy = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_Edit1 = New R_FrontEnd.R_Edit(Me.components)
        Me.rdForceExpiration = New R_FrontEnd.R_Detail(Me.components)
        Me.R_Delete1 = New R_FrontEnd.R_Delete(Me.components)
        Me.R_Add1 = New R_FrontEnd.R_Add(Me.components)
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel(Me.components)
        Me.R_Save1 = New R_FrontEnd.R_Save(Me.components)
        Me.R_RadGroupBox4 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.rrseInvalidLogonCountWillBeResettedAfter = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.rrseWillBeLockedAfter = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.rrseDurationForLockout = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.rrcbInvalidLogonCountWillBeRessetedAfter = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbWillBeLockedAfter = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbDurationForLockout = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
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
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.rrseEnforcePasswordHistoryFor = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.rrseYouCanChangeYourPasswordAfter = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.rrseMinimumPasswordLength = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.rrgbPasswordMustMeetComplexityRequirement = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.rrcbCantContainUserId = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbSpecialCharacter = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbNumber = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrgbLetterContain = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.rrcbLowercase = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbUppercase = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbLetter = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbPasswordMustMeetComplexityRequirement = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbEnforcePasswordHistoryFor = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbPasswordExpiration = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbYouCanChangeYourPasswordAfter = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.rrcbMinimumPasswordLength = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.rrddlCompany = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCompany = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.R_RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCompanyExceptionSecurityPolicyList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rcCompanyExceptionSecurityPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCompanyExceptionSecurityPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdForceExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Delete1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Add1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox4.SuspendLayout()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrseInvalidLogonCountWillBeResettedAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrseWillBeLockedAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrseDurationForLockout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbInvalidLogonCountWillBeRessetedAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbWillBeLockedAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbDurationForLockout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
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
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrseEnforcePasswordHistoryFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrseYouCanChangeYourPasswordAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrseMinimumPasswordLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrgbPasswordMustMeetComplexityRequirement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rrgbPasswordMustMeetComplexityRequirement.SuspendLayout()
        CType(Me.rrcbCantContainUserId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbSpecialCharacter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrgbLetterContain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rrgbLetterContain.SuspendLayout()
        CType(Me.rrcbLowercase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbUppercase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbLetter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbPasswordMustMeetComplexityRequirement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbEnforcePasswordHistoryFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbPasswordExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbYouCanChangeYourPasswordAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrcbMinimumPasswordLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrddlCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGridView1
        '
        Me.R_RadGridView1.Location = New System.Drawing.Point(12, 2)
        '
        '
        '
        Me.R_RadGridView1.MasterTemplate.AllowAddNewRow = False
        Me.R_RadGridView1.MasterTemplate.AllowColumnReorder = False
        Me.R_RadGridView1.MasterTemplate.AllowDeleteRow = False
        Me.R_RadGridView1.MasterTemplate.AllowEditRow = False
        Me.R_RadGridView1.MasterTemplate.AutoGenerateColumns = False
        Me.R_RadGridView1.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        R_GridViewTextBoxColumn19.FieldName = "_CCOMPANY_ID"
        R_GridViewTextBoxColumn19.HeaderText = "Company Id"
        R_GridViewTextBoxColumn19.IsAutoGenerated = True
        R_GridViewTextBoxColumn19.Name = "_CCOMPANY_ID"
        R_GridViewTextBoxColumn19.R_ResourceId = Nothing
        R_GridViewTextBoxColumn19.R_UDT = Nothing
        R_GridViewTextBoxColumn19.Width = 148
        Me.R_RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewTextBoxColumn19})
        Me.R_RadGridView1.MasterTemplate.DataSource = Me.bsCompanyExceptionSecurityPolicyList
        Me.R_RadGridView1.MasterTemplate.EnableAlternatingRowColor = True
        Me.R_RadGridView1.MasterTemplate.EnableFiltering = True
        Me.R_RadGridView1.MasterTemplate.EnableGrouping = False
        Me.R_RadGridView1.MasterTemplate.ShowFilteringRow = False
        Me.R_RadGridView1.MasterTemplate.ShowGroupedColumns = True
        Me.R_RadGridView1.MasterTemplate.ShowHeaderCellButtons = True
        Me.R_RadGridView1.Name = "R_RadGridView1"
        Me.R_RadGridView1.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.R_RadGridView1.R_ConductorGridSource = Nothing
        Me.R_RadGridView1.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.R_RadGridView1.R_DataAdded = False
        Me.R_RadGridView1.R_GridType = R_FrontEnd.R_eGridType.Popup
        Me.R_RadGridView1.R_NewRowText = Nothing
        Me.R_RadGridView1.ReadOnly = True
        Me.R_RadGridView1.ShowHeaderCellButtons = True
        Me.R_RadGridView1.Size = New System.Drawing.Size(168, 549)
        Me.R_RadGridView1.TabIndex = 1
        Me.R_RadGridView1.Text = "R_RadGridView1"
        '
        'bsCompanyExceptionSecurityPolicyList
        '
        Me.bsCompanyExceptionSecurityPolicyList.DataSource = GetType(SAM01400Front.GST0210ServiceRef.GST0210DTO)
        '
        'rcCompanyExceptionSecurityPolicy
        '
        Me.rcCompanyExceptionSecurityPolicy.R_BindingSource = Me.bsCompanyExceptionSecurityPolicy
        Me.rcCompanyExceptionSecurityPolicy.R_ConductorParent = Nothing
        Me.rcCompanyExceptionSecurityPolicy.R_IsHeader = True
        Me.rcCompanyExceptionSecurityPolicy.R_RadGroupBox = Nothing
        '
        'bsCompanyExceptionSecurityPolicy
        '
        Me.bsCompanyExceptionSecurityPolicy.DataSource = GetType(SAM01400Front.GST0210ServiceRef.GST0210DTO)
        '
        'R_Edit1
        '
        Me.R_Edit1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Edit1.Location = New System.Drawing.Point(302, 2)
        Me.R_Edit1.Name = "R_Edit1"
        Me.R_Edit1.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.R_Edit1.R_ResourceId = Nothing
        Me.R_Edit1.Size = New System.Drawing.Size(110, 24)
        Me.R_Edit1.TabIndex = 18
        Me.R_Edit1.Text = "&Edit"
        '
        'rdForceExpiration
        '
        Me.rdForceExpiration.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rdForceExpiration.Location = New System.Drawing.Point(1007, 2)
        Me.rdForceExpiration.Name = "rdForceExpiration"
        Me.rdForceExpiration.R_ConductorGridSource = Nothing
        Me.rdForceExpiration.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rdForceExpiration.R_DescriptionId = Nothing
        Me.rdForceExpiration.R_EnableHASDATA = True
        Me.rdForceExpiration.R_ResourceId = Nothing
        Me.rdForceExpiration.R_Title = Nothing
        Me.rdForceExpiration.Size = New System.Drawing.Size(123, 24)
        Me.rdForceExpiration.TabIndex = 26
        Me.rdForceExpiration.Text = "ForceExpiration"
        '
        'R_Delete1
        '
        Me.R_Delete1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Delete1.Location = New System.Drawing.Point(428, 2)
        Me.R_Delete1.Name = "R_Delete1"
        Me.R_Delete1.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.R_Delete1.R_ResourceId = Nothing
        Me.R_Delete1.Size = New System.Drawing.Size(110, 24)
        Me.R_Delete1.TabIndex = 8
        Me.R_Delete1.Text = "&Delete"
        '
        'R_Add1
        '
        Me.R_Add1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Add1.Location = New System.Drawing.Point(186, 2)
        Me.R_Add1.Name = "R_Add1"
        Me.R_Add1.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.R_Add1.R_ResourceId = Nothing
        Me.R_Add1.Size = New System.Drawing.Size(110, 24)
        Me.R_Add1.TabIndex = 17
        Me.R_Add1.Text = "&Add New"
        '
        'R_Cancel1
        '
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(926, 517)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(204, 42)
        Me.R_Cancel1.TabIndex = 16
        Me.R_Cancel1.Text = "&Cancel"
        '
        'R_Save1
        '
        Me.R_Save1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Save1.Location = New System.Drawing.Point(926, 470)
        Me.R_Save1.Name = "R_Save1"
        Me.R_Save1.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.R_Save1.R_ResourceId = Nothing
        Me.R_Save1.Size = New System.Drawing.Size(204, 42)
        Me.R_Save1.TabIndex = 15
        Me.R_Save1.Text = "&Save"
        '
        'R_RadGroupBox4
        '
        Me.R_RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox4.Controls.Add(Me.R_RadLabel5)
        Me.R_RadGroupBox4.Controls.Add(Me.R_RadLabel6)
        Me.R_RadGroupBox4.Controls.Add(Me.R_RadLabel7)
        Me.R_RadGroupBox4.Controls.Add(Me.rrseInvalidLogonCountWillBeResettedAfter)
        Me.R_RadGroupBox4.Controls.Add(Me.rrseWillBeLockedAfter)
        Me.R_RadGroupBox4.Controls.Add(Me.rrseDurationForLockout)
        Me.R_RadGroupBox4.Controls.Add(Me.rrcbInvalidLogonCountWillBeRessetedAfter)
        Me.R_RadGroupBox4.Controls.Add(Me.rrcbWillBeLockedAfter)
        Me.R_RadGroupBox4.Controls.Add(Me.rrcbDurationForLockout)
        Me.R_RadGroupBox4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox4.HeaderText = "Account lockout policy"
        Me.R_RadGroupBox4.Location = New System.Drawing.Point(195, 462)
        Me.R_RadGroupBox4.Name = "R_RadGroupBox4"
        Me.R_RadGroupBox4.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox4.R_ConductorSource = Nothing
        Me.R_RadGroupBox4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadGroupBox4.R_ResourceId = Nothing
        Me.R_RadGroupBox4.Size = New System.Drawing.Size(725, 98)
        Me.R_RadGroupBox4.TabIndex = 28
        Me.R_RadGroupBox4.Text = "Account lockout policy"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(346, 68)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel5.R_ResourceId = Nothing
        Me.R_RadLabel5.Size = New System.Drawing.Size(240, 18)
        Me.R_RadLabel5.TabIndex = 15
        Me.R_RadLabel5.Text = "minutes from last invalid logon"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(346, 44)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel6.R_ResourceId = Nothing
        Me.R_RadLabel6.Size = New System.Drawing.Size(228, 18)
        Me.R_RadLabel6.TabIndex = 16
        Me.R_RadLabel6.Text = "consecutive invalid logon attempt"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(346, 20)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel7.R_ResourceId = Nothing
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 14
        Me.R_RadLabel7.Text = "minutes"
        '
        'rrseInvalidLogonCountWillBeResettedAfter
        '
        Me.rrseInvalidLogonCountWillBeResettedAfter.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IRESET_ACCOUNT_LOCKOUT_THRESHOLD", True))
        Me.rrseInvalidLogonCountWillBeResettedAfter.Location = New System.Drawing.Point(242, 66)
        Me.rrseInvalidLogonCountWillBeResettedAfter.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrseInvalidLogonCountWillBeResettedAfter.Name = "rrseInvalidLogonCountWillBeResettedAfter"
        Me.rrseInvalidLogonCountWillBeResettedAfter.R_ConductorGridSource = Nothing
        Me.rrseInvalidLogonCountWillBeResettedAfter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrseInvalidLogonCountWillBeResettedAfter.R_EnableADD = True
        Me.rrseInvalidLogonCountWillBeResettedAfter.R_EnableEDIT = True
        Me.rrseInvalidLogonCountWillBeResettedAfter.Size = New System.Drawing.Size(100, 20)
        Me.rrseInvalidLogonCountWillBeResettedAfter.TabIndex = 13
        Me.rrseInvalidLogonCountWillBeResettedAfter.TabStop = False
        Me.rrseInvalidLogonCountWillBeResettedAfter.ThousandsSeparator = True
        '
        'rrseWillBeLockedAfter
        '
        Me.rrseWillBeLockedAfter.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IACCOUNT_LOCKOUT_THRESHOLD", True))
        Me.rrseWillBeLockedAfter.Location = New System.Drawing.Point(242, 44)
        Me.rrseWillBeLockedAfter.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrseWillBeLockedAfter.Name = "rrseWillBeLockedAfter"
        Me.rrseWillBeLockedAfter.R_ConductorGridSource = Nothing
        Me.rrseWillBeLockedAfter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrseWillBeLockedAfter.R_EnableADD = True
        Me.rrseWillBeLockedAfter.R_EnableEDIT = True
        Me.rrseWillBeLockedAfter.Size = New System.Drawing.Size(100, 20)
        Me.rrseWillBeLockedAfter.TabIndex = 12
        Me.rrseWillBeLockedAfter.TabStop = False
        Me.rrseWillBeLockedAfter.ThousandsSeparator = True
        '
        'rrseDurationForLockout
        '
        Me.rrseDurationForLockout.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IACCOUNT_LOCKOUT_DURATION", True))
        Me.rrseDurationForLockout.Location = New System.Drawing.Point(242, 21)
        Me.rrseDurationForLockout.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrseDurationForLockout.Name = "rrseDurationForLockout"
        Me.rrseDurationForLockout.R_ConductorGridSource = Nothing
        Me.rrseDurationForLockout.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrseDurationForLockout.R_EnableADD = True
        Me.rrseDurationForLockout.R_EnableEDIT = True
        Me.rrseDurationForLockout.Size = New System.Drawing.Size(100, 20)
        Me.rrseDurationForLockout.TabIndex = 11
        Me.rrseDurationForLockout.TabStop = False
        Me.rrseDurationForLockout.ThousandsSeparator = True
        '
        'rrcbInvalidLogonCountWillBeRessetedAfter
        '
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LRESET_ACCOUNT_LOCKOUT_THRESHOLD", True))
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.Location = New System.Drawing.Point(5, 69)
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.Name = "rrcbInvalidLogonCountWillBeRessetedAfter"
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.R_ConductorGridSource = Nothing
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.R_EnableADD = True
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.R_EnableEDIT = True
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.R_ResourceId = Nothing
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.Size = New System.Drawing.Size(224, 18)
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.TabIndex = 9
        Me.rrcbInvalidLogonCountWillBeRessetedAfter.Text = "Invalid logon count will be resetted after"
        '
        'rrcbWillBeLockedAfter
        '
        Me.rrcbWillBeLockedAfter.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LACCOUNT_LOCKOUT_THRESHOLD", True))
        Me.rrcbWillBeLockedAfter.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbWillBeLockedAfter.Location = New System.Drawing.Point(5, 45)
        Me.rrcbWillBeLockedAfter.Name = "rrcbWillBeLockedAfter"
        Me.rrcbWillBeLockedAfter.R_ConductorGridSource = Nothing
        Me.rrcbWillBeLockedAfter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbWillBeLockedAfter.R_EnableADD = True
        Me.rrcbWillBeLockedAfter.R_EnableEDIT = True
        Me.rrcbWillBeLockedAfter.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbWillBeLockedAfter.R_ResourceId = Nothing
        Me.rrcbWillBeLockedAfter.Size = New System.Drawing.Size(118, 18)
        Me.rrcbWillBeLockedAfter.TabIndex = 10
        Me.rrcbWillBeLockedAfter.Text = "Will be locked after"
        '
        'rrcbDurationForLockout
        '
        Me.rrcbDurationForLockout.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LACCOUNT_LOCKOUT_DURATION", True))
        Me.rrcbDurationForLockout.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbDurationForLockout.Location = New System.Drawing.Point(5, 21)
        Me.rrcbDurationForLockout.Name = "rrcbDurationForLockout"
        Me.rrcbDurationForLockout.R_ConductorGridSource = Nothing
        Me.rrcbDurationForLockout.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbDurationForLockout.R_EnableADD = True
        Me.rrcbDurationForLockout.R_EnableEDIT = True
        Me.rrcbDurationForLockout.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbDurationForLockout.R_ResourceId = Nothing
        Me.rrcbDurationForLockout.Size = New System.Drawing.Size(122, 18)
        Me.rrcbDurationForLockout.TabIndex = 8
        Me.rrcbDurationForLockout.Text = "Duration for lockout"
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.rrgbPasswordExpirationOption)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel4)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.Controls.Add(Me.rrseEnforcePasswordHistoryFor)
        Me.R_RadGroupBox1.Controls.Add(Me.rrseYouCanChangeYourPasswordAfter)
        Me.R_RadGroupBox1.Controls.Add(Me.rrseMinimumPasswordLength)
        Me.R_RadGroupBox1.Controls.Add(Me.rrgbPasswordMustMeetComplexityRequirement)
        Me.R_RadGroupBox1.Controls.Add(Me.rrcbPasswordMustMeetComplexityRequirement)
        Me.R_RadGroupBox1.Controls.Add(Me.rrcbEnforcePasswordHistoryFor)
        Me.R_RadGroupBox1.Controls.Add(Me.rrcbPasswordExpiration)
        Me.R_RadGroupBox1.Controls.Add(Me.rrcbYouCanChangeYourPasswordAfter)
        Me.R_RadGroupBox1.Controls.Add(Me.rrcbMinimumPasswordLength)
        Me.R_RadGroupBox1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadGroupBox1.HeaderText = "Password policy"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(195, 58)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadGroupBox1.R_ResourceId = Nothing
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(935, 398)
        Me.R_RadGroupBox1.TabIndex = 27
        Me.R_RadGroupBox1.Text = "Password policy"
        '
        'rrgbPasswordExpirationOption
        '
        Me.rrgbPasswordExpirationOption.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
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
        Me.rrgbPasswordExpirationOption.Location = New System.Drawing.Point(19, 93)
        Me.rrgbPasswordExpirationOption.Name = "rrgbPasswordExpirationOption"
        Me.rrgbPasswordExpirationOption.R_ConductorGridSource = Nothing
        Me.rrgbPasswordExpirationOption.R_ConductorSource = Nothing
        Me.rrgbPasswordExpirationOption.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrgbPasswordExpirationOption.R_ResourceId = Nothing
        Me.rrgbPasswordExpirationOption.Size = New System.Drawing.Size(911, 66)
        Me.rrgbPasswordExpirationOption.TabIndex = 4
        Me.rrgbPasswordExpirationOption.Text = "Option"
        '
        'rrlNextPasswordChange
        '
        Me.rrlNextPasswordChange.AutoSize = False
        Me.rrlNextPasswordChange.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrlNextPasswordChange.Location = New System.Drawing.Point(495, 40)
        Me.rrlNextPasswordChange.Name = "rrlNextPasswordChange"
        Me.rrlNextPasswordChange.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrlNextPasswordChange.R_ResourceId = Nothing
        Me.rrlNextPasswordChange.Size = New System.Drawing.Size(125, 18)
        Me.rrlNextPasswordChange.TabIndex = 30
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
        Me.rrdtpNextPasswordChange.TabIndex = 29
        Me.rrdtpNextPasswordChange.TabStop = False
        Me.rrdtpNextPasswordChange.Text = "07 Jul 2015"
        Me.rrdtpNextPasswordChange.Value = New Date(2015, 7, 7, 16, 29, 1, 123)
        Me.rrdtpNextPasswordChange.Visible = False
        '
        'rrsePasswordExpirationEvery
        '
        Me.rrsePasswordExpirationEvery.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IMAXIMUM_PASSWORD_AGE_MONTH", True))
        Me.rrsePasswordExpirationEvery.Location = New System.Drawing.Point(317, 39)
        Me.rrsePasswordExpirationEvery.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrsePasswordExpirationEvery.Name = "rrsePasswordExpirationEvery"
        Me.rrsePasswordExpirationEvery.R_ConductorGridSource = Nothing
        Me.rrsePasswordExpirationEvery.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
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
        Me.R_RadLabel11.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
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
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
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
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_EnableADD = True
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_EnableEDIT = True
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.R_ResourceId = Nothing
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.Size = New System.Drawing.Size(140, 18)
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.TabIndex = 1
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.TabStop = False
        Me.rrrbPasswordExpirationAtCertainDayOfMonth.Text = "At certain day of month"
        '
        'rrsePasswordExpirationAtCertainDayOfMonth
        '
        Me.rrsePasswordExpirationAtCertainDayOfMonth.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IMAXIMUM_PASSWORD_AGE_CERTAIN_DAY_OF_MONTH", True))
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Location = New System.Drawing.Point(163, 39)
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Maximum = New Decimal(New Integer() {28, 0, 0, 0})
        Me.rrsePasswordExpirationAtCertainDayOfMonth.Name = "rrsePasswordExpirationAtCertainDayOfMonth"
        Me.rrsePasswordExpirationAtCertainDayOfMonth.R_ConductorGridSource = Nothing
        Me.rrsePasswordExpirationAtCertainDayOfMonth.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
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
        Me.rrrbPasswordExpirationAfter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrrbPasswordExpirationAfter.R_EnableADD = True
        Me.rrrbPasswordExpirationAfter.R_EnableEDIT = True
        Me.rrrbPasswordExpirationAfter.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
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
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel3.R_ResourceId = Nothing
        Me.R_RadLabel3.Size = New System.Drawing.Size(237, 18)
        Me.R_RadLabel3.TabIndex = 7
        Me.R_RadLabel3.Text = "days since last successful password changed"
        '
        'rrsePasswordExpirationAfter
        '
        Me.rrsePasswordExpirationAfter.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IMAXIMUM_PASSWORD_AGE_DAYS", True))
        Me.rrsePasswordExpirationAfter.Location = New System.Drawing.Point(163, 17)
        Me.rrsePasswordExpirationAfter.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrsePasswordExpirationAfter.Name = "rrsePasswordExpirationAfter"
        Me.rrsePasswordExpirationAfter.R_ConductorGridSource = Nothing
        Me.rrsePasswordExpirationAfter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrsePasswordExpirationAfter.R_EnableADD = True
        Me.rrsePasswordExpirationAfter.R_EnableEDIT = True
        Me.rrsePasswordExpirationAfter.Size = New System.Drawing.Size(100, 20)
        Me.rrsePasswordExpirationAfter.TabIndex = 5
        Me.rrsePasswordExpirationAfter.TabStop = False
        Me.rrsePasswordExpirationAfter.ThousandsSeparator = True
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(286, 163)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel4.R_ResourceId = Nothing
        Me.R_RadLabel4.Size = New System.Drawing.Size(158, 18)
        Me.R_RadLabel4.TabIndex = 7
        Me.R_RadLabel4.Text = "password remembered"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(318, 45)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel2.R_ResourceId = Nothing
        Me.R_RadLabel2.Size = New System.Drawing.Size(241, 18)
        Me.R_RadLabel2.TabIndex = 7
        Me.R_RadLabel2.Text = "days since last successful password changed"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(318, 21)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel1.R_ResourceId = Nothing
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 6
        Me.R_RadLabel1.Text = "characters"
        '
        'rrseEnforcePasswordHistoryFor
        '
        Me.rrseEnforcePasswordHistoryFor.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IENFORCE_PASSWORD_HISTORY", True))
        Me.rrseEnforcePasswordHistoryFor.Location = New System.Drawing.Point(182, 163)
        Me.rrseEnforcePasswordHistoryFor.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrseEnforcePasswordHistoryFor.Name = "rrseEnforcePasswordHistoryFor"
        Me.rrseEnforcePasswordHistoryFor.R_ConductorGridSource = Nothing
        Me.rrseEnforcePasswordHistoryFor.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrseEnforcePasswordHistoryFor.R_EnableADD = True
        Me.rrseEnforcePasswordHistoryFor.R_EnableEDIT = True
        Me.rrseEnforcePasswordHistoryFor.Size = New System.Drawing.Size(100, 20)
        Me.rrseEnforcePasswordHistoryFor.TabIndex = 5
        Me.rrseEnforcePasswordHistoryFor.TabStop = False
        Me.rrseEnforcePasswordHistoryFor.ThousandsSeparator = True
        '
        'rrseYouCanChangeYourPasswordAfter
        '
        Me.rrseYouCanChangeYourPasswordAfter.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IMINIMUM_PASSWORD_AGE", True))
        Me.rrseYouCanChangeYourPasswordAfter.Location = New System.Drawing.Point(214, 45)
        Me.rrseYouCanChangeYourPasswordAfter.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrseYouCanChangeYourPasswordAfter.Name = "rrseYouCanChangeYourPasswordAfter"
        Me.rrseYouCanChangeYourPasswordAfter.R_ConductorGridSource = Nothing
        Me.rrseYouCanChangeYourPasswordAfter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrseYouCanChangeYourPasswordAfter.R_EnableADD = True
        Me.rrseYouCanChangeYourPasswordAfter.R_EnableEDIT = True
        Me.rrseYouCanChangeYourPasswordAfter.Size = New System.Drawing.Size(100, 20)
        Me.rrseYouCanChangeYourPasswordAfter.TabIndex = 5
        Me.rrseYouCanChangeYourPasswordAfter.TabStop = False
        Me.rrseYouCanChangeYourPasswordAfter.ThousandsSeparator = True
        '
        'rrseMinimumPasswordLength
        '
        Me.rrseMinimumPasswordLength.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsCompanyExceptionSecurityPolicy, "_IMINIMUM_PASSWORD_LENGTH", True))
        Me.rrseMinimumPasswordLength.Location = New System.Drawing.Point(214, 22)
        Me.rrseMinimumPasswordLength.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.rrseMinimumPasswordLength.Name = "rrseMinimumPasswordLength"
        Me.rrseMinimumPasswordLength.R_ConductorGridSource = Nothing
        Me.rrseMinimumPasswordLength.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrseMinimumPasswordLength.R_EnableADD = True
        Me.rrseMinimumPasswordLength.R_EnableEDIT = True
        Me.rrseMinimumPasswordLength.Size = New System.Drawing.Size(100, 20)
        Me.rrseMinimumPasswordLength.TabIndex = 4
        Me.rrseMinimumPasswordLength.TabStop = False
        Me.rrseMinimumPasswordLength.ThousandsSeparator = True
        '
        'rrgbPasswordMustMeetComplexityRequirement
        '
        Me.rrgbPasswordMustMeetComplexityRequirement.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rrgbPasswordMustMeetComplexityRequirement.Controls.Add(Me.rrcbCantContainUserId)
        Me.rrgbPasswordMustMeetComplexityRequirement.Controls.Add(Me.rrcbSpecialCharacter)
        Me.rrgbPasswordMustMeetComplexityRequirement.Controls.Add(Me.rrcbNumber)
        Me.rrgbPasswordMustMeetComplexityRequirement.Controls.Add(Me.rrgbLetterContain)
        Me.rrgbPasswordMustMeetComplexityRequirement.Controls.Add(Me.rrcbLetter)
        Me.rrgbPasswordMustMeetComplexityRequirement.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrgbPasswordMustMeetComplexityRequirement.HeaderText = "Requirement"
        Me.rrgbPasswordMustMeetComplexityRequirement.Location = New System.Drawing.Point(19, 213)
        Me.rrgbPasswordMustMeetComplexityRequirement.Name = "rrgbPasswordMustMeetComplexityRequirement"
        Me.rrgbPasswordMustMeetComplexityRequirement.R_ConductorGridSource = Nothing
        Me.rrgbPasswordMustMeetComplexityRequirement.R_ConductorSource = Nothing
        Me.rrgbPasswordMustMeetComplexityRequirement.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrgbPasswordMustMeetComplexityRequirement.R_ResourceId = Nothing
        Me.rrgbPasswordMustMeetComplexityRequirement.Size = New System.Drawing.Size(911, 180)
        Me.rrgbPasswordMustMeetComplexityRequirement.TabIndex = 3
        Me.rrgbPasswordMustMeetComplexityRequirement.Text = "Requirement"
        '
        'rrcbCantContainUserId
        '
        Me.rrcbCantContainUserId.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LCANNOT_CONTAIN_USER_ID", True))
        Me.rrcbCantContainUserId.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbCantContainUserId.Location = New System.Drawing.Point(5, 151)
        Me.rrcbCantContainUserId.Name = "rrcbCantContainUserId"
        Me.rrcbCantContainUserId.R_ConductorGridSource = Nothing
        Me.rrcbCantContainUserId.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbCantContainUserId.R_EnableADD = True
        Me.rrcbCantContainUserId.R_EnableEDIT = True
        Me.rrcbCantContainUserId.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbCantContainUserId.R_ResourceId = Nothing
        Me.rrcbCantContainUserId.Size = New System.Drawing.Size(123, 18)
        Me.rrcbCantContainUserId.TabIndex = 6
        Me.rrcbCantContainUserId.Text = "Can't contain user id"
        '
        'rrcbSpecialCharacter
        '
        Me.rrcbSpecialCharacter.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LINCLUDE_SPECIAL_CHARACTER", True))
        Me.rrcbSpecialCharacter.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbSpecialCharacter.Location = New System.Drawing.Point(5, 127)
        Me.rrcbSpecialCharacter.Name = "rrcbSpecialCharacter"
        Me.rrcbSpecialCharacter.R_ConductorGridSource = Nothing
        Me.rrcbSpecialCharacter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbSpecialCharacter.R_EnableADD = True
        Me.rrcbSpecialCharacter.R_EnableEDIT = True
        Me.rrcbSpecialCharacter.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbSpecialCharacter.R_ResourceId = Nothing
        Me.rrcbSpecialCharacter.Size = New System.Drawing.Size(106, 18)
        Me.rrcbSpecialCharacter.TabIndex = 5
        Me.rrcbSpecialCharacter.Text = "Special character"
        '
        'rrcbNumber
        '
        Me.rrcbNumber.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LINCLUDE_NUMBER", True))
        Me.rrcbNumber.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbNumber.Location = New System.Drawing.Point(5, 103)
        Me.rrcbNumber.Name = "rrcbNumber"
        Me.rrcbNumber.R_ConductorGridSource = Nothing
        Me.rrcbNumber.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbNumber.R_EnableADD = True
        Me.rrcbNumber.R_EnableEDIT = True
        Me.rrcbNumber.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbNumber.R_ResourceId = Nothing
        Me.rrcbNumber.Size = New System.Drawing.Size(62, 18)
        Me.rrcbNumber.TabIndex = 4
        Me.rrcbNumber.Text = "Number"
        '
        'rrgbLetterContain
        '
        Me.rrgbLetterContain.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rrgbLetterContain.Controls.Add(Me.rrcbLowercase)
        Me.rrgbLetterContain.Controls.Add(Me.rrcbUppercase)
        Me.rrgbLetterContain.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrgbLetterContain.HeaderText = "Contain"
        Me.rrgbLetterContain.Location = New System.Drawing.Point(20, 45)
        Me.rrgbLetterContain.Name = "rrgbLetterContain"
        Me.rrgbLetterContain.R_ConductorGridSource = Nothing
        Me.rrgbLetterContain.R_ConductorSource = Nothing
        Me.rrgbLetterContain.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrgbLetterContain.R_ResourceId = Nothing
        Me.rrgbLetterContain.Size = New System.Drawing.Size(886, 52)
        Me.rrgbLetterContain.TabIndex = 3
        Me.rrgbLetterContain.Text = "Contain"
        '
        'rrcbLowercase
        '
        Me.rrcbLowercase.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LINCLUDE_LOWERCASE", True))
        Me.rrcbLowercase.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbLowercase.Location = New System.Drawing.Point(203, 21)
        Me.rrcbLowercase.Name = "rrcbLowercase"
        Me.rrcbLowercase.R_ConductorGridSource = Nothing
        Me.rrcbLowercase.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbLowercase.R_EnableADD = True
        Me.rrcbLowercase.R_EnableEDIT = True
        Me.rrcbLowercase.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbLowercase.R_ResourceId = Nothing
        Me.rrcbLowercase.Size = New System.Drawing.Size(74, 18)
        Me.rrcbLowercase.TabIndex = 1
        Me.rrcbLowercase.Text = "Lowercase"
        '
        'rrcbUppercase
        '
        Me.rrcbUppercase.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LINCLUDE_UPPERCASE", True))
        Me.rrcbUppercase.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbUppercase.Location = New System.Drawing.Point(5, 21)
        Me.rrcbUppercase.Name = "rrcbUppercase"
        Me.rrcbUppercase.R_ConductorGridSource = Nothing
        Me.rrcbUppercase.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbUppercase.R_EnableADD = True
        Me.rrcbUppercase.R_EnableEDIT = True
        Me.rrcbUppercase.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbUppercase.R_ResourceId = Nothing
        Me.rrcbUppercase.Size = New System.Drawing.Size(74, 18)
        Me.rrcbUppercase.TabIndex = 0
        Me.rrcbUppercase.Text = "Uppercase"
        '
        'rrcbLetter
        '
        Me.rrcbLetter.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LINCLUDE_LETTER", True))
        Me.rrcbLetter.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbLetter.Location = New System.Drawing.Point(5, 21)
        Me.rrcbLetter.Name = "rrcbLetter"
        Me.rrcbLetter.R_ConductorGridSource = Nothing
        Me.rrcbLetter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbLetter.R_EnableADD = True
        Me.rrcbLetter.R_EnableEDIT = True
        Me.rrcbLetter.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbLetter.R_ResourceId = Nothing
        Me.rrcbLetter.Size = New System.Drawing.Size(51, 18)
        Me.rrcbLetter.TabIndex = 0
        Me.rrcbLetter.Text = "Letter"
        '
        'rrcbPasswordMustMeetComplexityRequirement
        '
        Me.rrcbPasswordMustMeetComplexityRequirement.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LCOMPLEXITY", True))
        Me.rrcbPasswordMustMeetComplexityRequirement.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbPasswordMustMeetComplexityRequirement.Location = New System.Drawing.Point(5, 189)
        Me.rrcbPasswordMustMeetComplexityRequirement.Name = "rrcbPasswordMustMeetComplexityRequirement"
        Me.rrcbPasswordMustMeetComplexityRequirement.R_ConductorGridSource = Nothing
        Me.rrcbPasswordMustMeetComplexityRequirement.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbPasswordMustMeetComplexityRequirement.R_EnableADD = True
        Me.rrcbPasswordMustMeetComplexityRequirement.R_EnableEDIT = True
        Me.rrcbPasswordMustMeetComplexityRequirement.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbPasswordMustMeetComplexityRequirement.R_ResourceId = Nothing
        Me.rrcbPasswordMustMeetComplexityRequirement.Size = New System.Drawing.Size(250, 18)
        Me.rrcbPasswordMustMeetComplexityRequirement.TabIndex = 1
        Me.rrcbPasswordMustMeetComplexityRequirement.Text = "Password must meet complexity requirement"
        '
        'rrcbEnforcePasswordHistoryFor
        '
        Me.rrcbEnforcePasswordHistoryFor.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LENFORCE_PASSWORD_HISTORY", True))
        Me.rrcbEnforcePasswordHistoryFor.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbEnforcePasswordHistoryFor.Location = New System.Drawing.Point(5, 165)
        Me.rrcbEnforcePasswordHistoryFor.Name = "rrcbEnforcePasswordHistoryFor"
        Me.rrcbEnforcePasswordHistoryFor.R_ConductorGridSource = Nothing
        Me.rrcbEnforcePasswordHistoryFor.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbEnforcePasswordHistoryFor.R_EnableADD = True
        Me.rrcbEnforcePasswordHistoryFor.R_EnableEDIT = True
        Me.rrcbEnforcePasswordHistoryFor.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbEnforcePasswordHistoryFor.R_ResourceId = Nothing
        Me.rrcbEnforcePasswordHistoryFor.Size = New System.Drawing.Size(165, 18)
        Me.rrcbEnforcePasswordHistoryFor.TabIndex = 1
        Me.rrcbEnforcePasswordHistoryFor.Text = "Enforce password history for"
        '
        'rrcbPasswordExpiration
        '
        Me.rrcbPasswordExpiration.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LMAXIMUM_PASSWORD_AGE", True))
        Me.rrcbPasswordExpiration.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbPasswordExpiration.Location = New System.Drawing.Point(5, 69)
        Me.rrcbPasswordExpiration.Name = "rrcbPasswordExpiration"
        Me.rrcbPasswordExpiration.R_ConductorGridSource = Nothing
        Me.rrcbPasswordExpiration.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbPasswordExpiration.R_EnableADD = True
        Me.rrcbPasswordExpiration.R_EnableEDIT = True
        Me.rrcbPasswordExpiration.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbPasswordExpiration.R_ResourceId = Nothing
        Me.rrcbPasswordExpiration.Size = New System.Drawing.Size(122, 18)
        Me.rrcbPasswordExpiration.TabIndex = 1
        Me.rrcbPasswordExpiration.Text = "Password expiration"
        '
        'rrcbYouCanChangeYourPasswordAfter
        '
        Me.rrcbYouCanChangeYourPasswordAfter.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LMINIMUM_PASSWORD_AGE", True))
        Me.rrcbYouCanChangeYourPasswordAfter.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbYouCanChangeYourPasswordAfter.Location = New System.Drawing.Point(5, 45)
        Me.rrcbYouCanChangeYourPasswordAfter.Name = "rrcbYouCanChangeYourPasswordAfter"
        Me.rrcbYouCanChangeYourPasswordAfter.R_ConductorGridSource = Nothing
        Me.rrcbYouCanChangeYourPasswordAfter.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbYouCanChangeYourPasswordAfter.R_EnableADD = True
        Me.rrcbYouCanChangeYourPasswordAfter.R_EnableEDIT = True
        Me.rrcbYouCanChangeYourPasswordAfter.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbYouCanChangeYourPasswordAfter.R_ResourceId = Nothing
        Me.rrcbYouCanChangeYourPasswordAfter.Size = New System.Drawing.Size(203, 18)
        Me.rrcbYouCanChangeYourPasswordAfter.TabIndex = 1
        Me.rrcbYouCanChangeYourPasswordAfter.Text = "You can change your password after"
        '
        'rrcbMinimumPasswordLength
        '
        Me.rrcbMinimumPasswordLength.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsCompanyExceptionSecurityPolicy, "_LMINIMUM_PASSWORD_LENGTH", True))
        Me.rrcbMinimumPasswordLength.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrcbMinimumPasswordLength.Location = New System.Drawing.Point(5, 21)
        Me.rrcbMinimumPasswordLength.Name = "rrcbMinimumPasswordLength"
        Me.rrcbMinimumPasswordLength.R_ConductorGridSource = Nothing
        Me.rrcbMinimumPasswordLength.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrcbMinimumPasswordLength.R_EnableADD = True
        Me.rrcbMinimumPasswordLength.R_EnableEDIT = True
        Me.rrcbMinimumPasswordLength.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrcbMinimumPasswordLength.R_ResourceId = Nothing
        Me.rrcbMinimumPasswordLength.Size = New System.Drawing.Size(155, 18)
        Me.rrcbMinimumPasswordLength.TabIndex = 0
        Me.rrcbMinimumPasswordLength.Text = "Minimum password length"
        '
        'R_RadLabel9
        '
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(195, 32)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel9.R_ResourceId = Nothing
        Me.R_RadLabel9.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel9.TabIndex = 29
        Me.R_RadLabel9.Text = "Company Name"
        '
        'rrddlCompany
        '
        Me.rrddlCompany.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsCompanyExceptionSecurityPolicy, "_CCOMPANY_ID", True))
        Me.rrddlCompany.DataSource = Me.bsCompany
        Me.rrddlCompany.DisplayMember = "_CCOMPANY_NAME"
        Me.rrddlCompany.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rrddlCompany.Location = New System.Drawing.Point(301, 32)
        Me.rrddlCompany.Name = "rrddlCompany"
        Me.rrddlCompany.R_ConductorGridSource = Nothing
        Me.rrddlCompany.R_ConductorSource = Me.rcCompanyExceptionSecurityPolicy
        Me.rrddlCompany.R_EnableADD = True
        Me.rrddlCompany.R_EnableEDIT = True
        Me.rrddlCompany.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rrddlCompany.Size = New System.Drawing.Size(312, 20)
        Me.rrddlCompany.TabIndex = 30
        Me.rrddlCompany.ValueMember = "_CCOMPANY_ID"
        '
        'bsCompany
        '
        Me.bsCompany.DataSource = GetType(SAM01400Front.GST0210ServiceRef.GST0210CompanyDTO)
        '
        'GST0210
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.rrddlCompany)
        Me.Controls.Add(Me.R_RadLabel9)
        Me.Controls.Add(Me.R_RadGroupBox4)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.R_Cancel1)
        Me.Controls.Add(Me.R_Delete1)
        Me.Controls.Add(Me.rdForceExpiration)
        Me.Controls.Add(Me.R_Save1)
        Me.Controls.Add(Me.R_Edit1)
        Me.Controls.Add(Me.R_Add1)
        Me.Controls.Add(Me.R_RadGridView1)
        Me.Name = "GST0210"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Company Exception Security Policy"
        CType(Me.R_RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCompanyExceptionSecurityPolicyList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rcCompanyExceptionSecurityPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCompanyExceptionSecurityPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdForceExpiration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Delete1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Add1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox4.ResumeLayout(False)
        Me.R_RadGroupBox4.PerformLayout()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrseInvalidLogonCountWillBeResettedAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrseWillBeLockedAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrseDurationForLockout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbInvalidLogonCountWillBeRessetedAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbWillBeLockedAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbDurationForLockout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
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
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrseEnforcePasswordHistoryFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrseYouCanChangeYourPasswordAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrseMinimumPasswordLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrgbPasswordMustMeetComplexityRequirement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rrgbPasswordMustMeetComplexityRequirement.ResumeLayout(False)
        Me.rrgbPasswordMustMeetComplexityRequirement.PerformLayout()
        CType(Me.rrcbCantContainUserId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbSpecialCharacter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrgbLetterContain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rrgbLetterContain.ResumeLayout(False)
        Me.rrgbLetterContain.PerformLayout()
        CType(Me.rrcbLowercase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbUppercase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbLetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbPasswordMustMeetComplexityRequirement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbEnforcePasswordHistoryFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbPasswordExpiration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbYouCanChangeYourPasswordAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrcbMinimumPasswordLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrddlCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
