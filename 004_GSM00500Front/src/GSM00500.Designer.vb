<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM00500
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
        Dim RelationBinding1 As Telerik.WinControls.UI.RelationBinding = New Telerik.WinControls.UI.RelationBinding()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel10 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel11 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel12 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel13 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel14 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtParentDepartment = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.conDepartment = New R_FrontEnd.R_Conductor(Me.components)
        Me.spnLevel = New R_FrontEnd.R_RadSpinEditor(Me.components)
        Me.txtDeptCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtDeptName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCenterName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.chkEveryone = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.txtManagerName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.chkActive = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.txtNonActiveDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreateBy = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreateDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUpdateBy = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUpdateDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnAdd = New R_FrontEnd.R_Add(Me.components)
        Me.btnEdit = New R_FrontEnd.R_Edit(Me.components)
        Me.btnDelete = New R_FrontEnd.R_Delete(Me.components)
        Me.btnActivate = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnSave = New R_FrontEnd.R_Save(Me.components)
        Me.btnCancel = New R_FrontEnd.R_Cancel(Me.components)
        Me.trvDepartment = New R_FrontEnd.R_RadTreeView(Me.components)
        Me.cmbCenter = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.preUserAssignment = New R_FrontEnd.R_PredefinedDock(Me.components)
        Me.btnLoad = New R_FrontEnd.R_PopUp(Me.components)
        Me.chkShowInactive = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.R_RadLabel15 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsDepartment = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsCmbCenterCode = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsTreeDepartment = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtParentDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCenterName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEveryone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtManagerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNonActiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreateBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnActivate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trvDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLoad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbCenterCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTreeDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(13, 64)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel1.R_ResourceId = "_ParentDepartment*"
        Me.R_RadLabel1.Size = New System.Drawing.Size(111, 18)
        Me.R_RadLabel1.TabIndex = 1
        Me.R_RadLabel1.Text = "Parent Department*"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(13, 88)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel2.R_ResourceId = "_Level*"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 2
        Me.R_RadLabel2.Text = "Level*"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(13, 112)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel3.R_ResourceId = "_DepartmentCode*"
        Me.R_RadLabel3.Size = New System.Drawing.Size(111, 18)
        Me.R_RadLabel3.TabIndex = 3
        Me.R_RadLabel3.Text = "Department Code*"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(13, 136)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel4.R_ResourceId = "_DepartmentName*"
        Me.R_RadLabel4.Size = New System.Drawing.Size(111, 18)
        Me.R_RadLabel4.TabIndex = 4
        Me.R_RadLabel4.Text = "Department Name*"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(24, 230)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel5.R_ResourceId = "_CenterCode"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 5
        Me.R_RadLabel5.Text = "Center Code"
        Me.R_RadLabel5.Visible = False
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(24, 286)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel6.R_ResourceId = "_CenterName"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 6
        Me.R_RadLabel6.Text = "Center Name"
        Me.R_RadLabel6.Visible = False
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(13, 163)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel7.R_ResourceId = "_Everyone"
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 7
        Me.R_RadLabel7.Text = "Everyone"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(24, 262)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel8.R_ResourceId = "_ManagerName"
        Me.R_RadLabel8.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel8.TabIndex = 8
        Me.R_RadLabel8.Text = "Manager Name"
        Me.R_RadLabel8.Visible = False
        '
        'R_RadLabel9
        '
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(13, 185)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel9.R_ResourceId = "_Status"
        Me.R_RadLabel9.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel9.TabIndex = 9
        Me.R_RadLabel9.Text = "Status"
        '
        'R_RadLabel10
        '
        Me.R_RadLabel10.AutoSize = False
        Me.R_RadLabel10.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel10.Location = New System.Drawing.Point(382, 185)
        Me.R_RadLabel10.Name = "R_RadLabel10"
        Me.R_RadLabel10.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel10.R_ResourceId = "_NonActiveDate"
        Me.R_RadLabel10.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel10.TabIndex = 10
        Me.R_RadLabel10.Text = "Non Active Date"
        '
        'R_RadLabel11
        '
        Me.R_RadLabel11.AutoSize = False
        Me.R_RadLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel11.Location = New System.Drawing.Point(13, 468)
        Me.R_RadLabel11.Name = "R_RadLabel11"
        Me.R_RadLabel11.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel11.R_ResourceId = "_CreateBy"
        Me.R_RadLabel11.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel11.TabIndex = 11
        Me.R_RadLabel11.Text = "Create By"
        '
        'R_RadLabel12
        '
        Me.R_RadLabel12.AutoSize = False
        Me.R_RadLabel12.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel12.Location = New System.Drawing.Point(13, 492)
        Me.R_RadLabel12.Name = "R_RadLabel12"
        Me.R_RadLabel12.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel12.R_ResourceId = Nothing
        Me.R_RadLabel12.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel12.TabIndex = 12
        Me.R_RadLabel12.Text = "Create Date"
        '
        'R_RadLabel13
        '
        Me.R_RadLabel13.AutoSize = False
        Me.R_RadLabel13.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel13.Location = New System.Drawing.Point(382, 468)
        Me.R_RadLabel13.Name = "R_RadLabel13"
        Me.R_RadLabel13.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel13.R_ResourceId = Nothing
        Me.R_RadLabel13.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel13.TabIndex = 13
        Me.R_RadLabel13.Text = "Update By"
        '
        'R_RadLabel14
        '
        Me.R_RadLabel14.AutoSize = False
        Me.R_RadLabel14.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel14.Location = New System.Drawing.Point(382, 492)
        Me.R_RadLabel14.Name = "R_RadLabel14"
        Me.R_RadLabel14.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel14.R_ResourceId = Nothing
        Me.R_RadLabel14.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel14.TabIndex = 14
        Me.R_RadLabel14.Text = "Update Date"
        '
        'txtParentDepartment
        '
        Me.txtParentDepartment.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_cParentDeptName", True))
        Me.txtParentDepartment.Enabled = False
        Me.txtParentDepartment.Location = New System.Drawing.Point(155, 64)
        Me.txtParentDepartment.MaxLength = 40
        Me.txtParentDepartment.Name = "txtParentDepartment"
        Me.txtParentDepartment.R_ConductorGridSource = Nothing
        Me.txtParentDepartment.R_ConductorSource = Me.conDepartment
        Me.txtParentDepartment.R_UDT = Nothing
        Me.txtParentDepartment.Size = New System.Drawing.Size(490, 20)
        Me.txtParentDepartment.TabIndex = 1
        '
        'conDepartment
        '
        Me.conDepartment.R_BindingSource = Me.bsDepartment
        Me.conDepartment.R_ConductorParent = Nothing
        Me.conDepartment.R_IsHeader = True
        Me.conDepartment.R_RadGroupBox = Nothing
        '
        'spnLevel
        '
        Me.spnLevel.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsDepartment, "_iDeptLevel", True))
        Me.spnLevel.Enabled = False
        Me.spnLevel.Location = New System.Drawing.Point(155, 88)
        Me.spnLevel.Name = "spnLevel"
        Me.spnLevel.R_ConductorGridSource = Nothing
        Me.spnLevel.R_ConductorSource = Me.conDepartment
        Me.spnLevel.Size = New System.Drawing.Size(100, 20)
        Me.spnLevel.TabIndex = 2
        Me.spnLevel.TabStop = False
        Me.spnLevel.ThousandsSeparator = True
        '
        'txtDeptCode
        '
        Me.txtDeptCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDeptCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_cDeptCode", True))
        Me.txtDeptCode.Location = New System.Drawing.Point(155, 112)
        Me.txtDeptCode.MaxLength = 8
        Me.txtDeptCode.Name = "txtDeptCode"
        Me.txtDeptCode.R_ConductorGridSource = Nothing
        Me.txtDeptCode.R_ConductorSource = Me.conDepartment
        Me.txtDeptCode.R_EnableADD = True
        Me.txtDeptCode.R_UDT = Nothing
        Me.txtDeptCode.Size = New System.Drawing.Size(231, 20)
        Me.txtDeptCode.TabIndex = 3
        '
        'txtDeptName
        '
        Me.txtDeptName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_cDeptName", True))
        Me.txtDeptName.Location = New System.Drawing.Point(155, 136)
        Me.txtDeptName.MaxLength = 40
        Me.txtDeptName.Name = "txtDeptName"
        Me.txtDeptName.R_ConductorGridSource = Nothing
        Me.txtDeptName.R_ConductorSource = Me.conDepartment
        Me.txtDeptName.R_EnableADD = True
        Me.txtDeptName.R_EnableEDIT = True
        Me.txtDeptName.R_UDT = Nothing
        Me.txtDeptName.Size = New System.Drawing.Size(490, 20)
        Me.txtDeptName.TabIndex = 4
        '
        'txtCenterName
        '
        Me.txtCenterName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_cCenterName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCenterName.Enabled = False
        Me.txtCenterName.Location = New System.Drawing.Point(166, 286)
        Me.txtCenterName.MaxLength = 40
        Me.txtCenterName.Name = "txtCenterName"
        Me.txtCenterName.R_ConductorGridSource = Nothing
        Me.txtCenterName.R_ConductorSource = Me.conDepartment
        Me.txtCenterName.R_UDT = Nothing
        Me.txtCenterName.Size = New System.Drawing.Size(490, 20)
        Me.txtCenterName.TabIndex = 6
        Me.txtCenterName.Visible = False
        '
        'chkEveryone
        '
        Me.chkEveryone.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsDepartment, "_lEveryoneFlag", True))
        Me.chkEveryone.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkEveryone.Location = New System.Drawing.Point(155, 163)
        Me.chkEveryone.Name = "chkEveryone"
        Me.chkEveryone.R_ConductorGridSource = Nothing
        Me.chkEveryone.R_ConductorSource = Me.conDepartment
        Me.chkEveryone.R_EnableADD = True
        Me.chkEveryone.R_EnableEDIT = True
        Me.chkEveryone.R_ResourceId = Nothing
        Me.chkEveryone.Size = New System.Drawing.Size(15, 15)
        Me.chkEveryone.TabIndex = 7
        '
        'txtManagerName
        '
        Me.txtManagerName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_cManagerName", True))
        Me.txtManagerName.Location = New System.Drawing.Point(166, 262)
        Me.txtManagerName.MaxLength = 40
        Me.txtManagerName.Name = "txtManagerName"
        Me.txtManagerName.R_ConductorGridSource = Nothing
        Me.txtManagerName.R_ConductorSource = Me.conDepartment
        Me.txtManagerName.R_EnableADD = True
        Me.txtManagerName.R_EnableEDIT = True
        Me.txtManagerName.R_UDT = Nothing
        Me.txtManagerName.Size = New System.Drawing.Size(490, 20)
        Me.txtManagerName.TabIndex = 8
        Me.txtManagerName.Visible = False
        '
        'chkActive
        '
        Me.chkActive.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsDepartment, "_lActiveFlag", True))
        Me.chkActive.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkActive.Location = New System.Drawing.Point(155, 185)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.R_ConductorGridSource = Nothing
        Me.chkActive.R_ConductorSource = Me.conDepartment
        Me.chkActive.R_EnableADD = True
        Me.chkActive.R_EnableEDIT = True
        Me.chkActive.R_ResourceId = "_Active"
        Me.chkActive.Size = New System.Drawing.Size(52, 18)
        Me.chkActive.TabIndex = 9
        Me.chkActive.Text = "Active"
        '
        'txtNonActiveDate
        '
        Me.txtNonActiveDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_cNonActiveDate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtNonActiveDate.Enabled = False
        Me.txtNonActiveDate.Location = New System.Drawing.Point(489, 185)
        Me.txtNonActiveDate.Name = "txtNonActiveDate"
        Me.txtNonActiveDate.R_ConductorGridSource = Nothing
        Me.txtNonActiveDate.R_ConductorSource = Me.conDepartment
        Me.txtNonActiveDate.R_UDT = Nothing
        Me.txtNonActiveDate.Size = New System.Drawing.Size(156, 20)
        Me.txtNonActiveDate.TabIndex = 10
        '
        'txtCreateBy
        '
        Me.txtCreateBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_cCreateBy", True))
        Me.txtCreateBy.Enabled = False
        Me.txtCreateBy.Location = New System.Drawing.Point(155, 468)
        Me.txtCreateBy.MaxLength = 8
        Me.txtCreateBy.Name = "txtCreateBy"
        Me.txtCreateBy.R_ConductorGridSource = Nothing
        Me.txtCreateBy.R_ConductorSource = Me.conDepartment
        Me.txtCreateBy.R_UDT = Nothing
        Me.txtCreateBy.Size = New System.Drawing.Size(156, 20)
        Me.txtCreateBy.TabIndex = 11
        '
        'txtCreateDate
        '
        Me.txtCreateDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_dCreateDate", True))
        Me.txtCreateDate.Enabled = False
        Me.txtCreateDate.Location = New System.Drawing.Point(155, 492)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.R_ConductorGridSource = Nothing
        Me.txtCreateDate.R_ConductorSource = Me.conDepartment
        Me.txtCreateDate.R_UDT = Nothing
        Me.txtCreateDate.Size = New System.Drawing.Size(156, 20)
        Me.txtCreateDate.TabIndex = 12
        '
        'txtUpdateBy
        '
        Me.txtUpdateBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_cUpdateBy", True))
        Me.txtUpdateBy.Enabled = False
        Me.txtUpdateBy.Location = New System.Drawing.Point(489, 468)
        Me.txtUpdateBy.Name = "txtUpdateBy"
        Me.txtUpdateBy.R_ConductorGridSource = Nothing
        Me.txtUpdateBy.R_ConductorSource = Me.conDepartment
        Me.txtUpdateBy.R_UDT = Nothing
        Me.txtUpdateBy.Size = New System.Drawing.Size(156, 20)
        Me.txtUpdateBy.TabIndex = 13
        '
        'txtUpdateDate
        '
        Me.txtUpdateDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDepartment, "_dUpdateDate", True))
        Me.txtUpdateDate.Enabled = False
        Me.txtUpdateDate.Location = New System.Drawing.Point(489, 492)
        Me.txtUpdateDate.Name = "txtUpdateDate"
        Me.txtUpdateDate.R_ConductorGridSource = Nothing
        Me.txtUpdateDate.R_ConductorSource = Me.conDepartment
        Me.txtUpdateDate.R_UDT = Nothing
        Me.txtUpdateDate.Size = New System.Drawing.Size(156, 20)
        Me.txtUpdateDate.TabIndex = 14
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(13, 527)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.R_ConductorSource = Me.conDepartment
        Me.btnAdd.R_ResourceId = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(90, 24)
        Me.btnAdd.TabIndex = 15
        Me.btnAdd.Text = "Add "
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.Location = New System.Drawing.Point(107, 527)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.R_ConductorSource = Me.conDepartment
        Me.btnEdit.R_ResourceId = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(90, 24)
        Me.btnEdit.TabIndex = 16
        Me.btnEdit.Text = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(203, 527)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.R_ConductorSource = Me.conDepartment
        Me.btnDelete.R_ResourceId = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(90, 24)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "Delete"
        '
        'btnActivate
        '
        Me.btnActivate.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnActivate.Location = New System.Drawing.Point(299, 527)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.R_ConductorGridSource = Nothing
        Me.btnActivate.R_ConductorSource = Nothing
        Me.btnActivate.R_DescriptionId = Nothing
        Me.btnActivate.R_ResourceId = Nothing
        Me.btnActivate.Size = New System.Drawing.Size(90, 24)
        Me.btnActivate.TabIndex = 18
        Me.btnActivate.Text = "Activate"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(491, 527)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.R_ConductorSource = Me.conDepartment
        Me.btnSave.R_ResourceId = Nothing
        Me.btnSave.Size = New System.Drawing.Size(90, 24)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(587, 527)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorSource = Me.conDepartment
        Me.btnCancel.R_ResourceId = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(90, 24)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        '
        'trvDepartment
        '
        Me.trvDepartment.AllowDragDrop = True
        Me.trvDepartment.ChildMember = "_cDeptCode"
        Me.trvDepartment.DataSource = Me.bsTreeDepartment
        Me.trvDepartment.DisplayMember = "_cNodeName"
        Me.trvDepartment.Location = New System.Drawing.Point(685, 82)
        Me.trvDepartment.Name = "trvDepartment"
        Me.trvDepartment.ParentMember = "_cParentDept"
        Me.trvDepartment.R_ConductorGridSource = Nothing
        Me.trvDepartment.R_ConductorSource = Me.conDepartment
        Me.trvDepartment.R_EnableOTHER = True
        RelationBinding1.ChildMember = "_cDeptCode"
        RelationBinding1.DataSource = Me.bsTreeDepartment
        RelationBinding1.DisplayMember = "_cNodeName"
        RelationBinding1.ParentMember = "_cParentDept"
        RelationBinding1.RelationName = "ea"
        RelationBinding1.ValueMember = "_cDeptCode"
        Me.trvDepartment.RelationBindings.AddRange(New Telerik.WinControls.UI.RelationBinding() {RelationBinding1})
        Me.trvDepartment.Size = New System.Drawing.Size(445, 468)
        Me.trvDepartment.SpacingBetweenNodes = 2
        Me.trvDepartment.TabIndex = 22
        Me.trvDepartment.Text = "R_RadTreeView1"
        Me.trvDepartment.ValueMember = "_cDeptCode"
        '
        'cmbCenter
        '
        Me.cmbCenter.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsDepartment, "_cCenterCode", True))
        Me.cmbCenter.DataSource = Me.bsCmbCenterCode
        Me.cmbCenter.DisplayMember = "_cDesc"
        Me.cmbCenter.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbCenter.Location = New System.Drawing.Point(166, 230)
        Me.cmbCenter.Name = "cmbCenter"
        Me.cmbCenter.R_ConductorGridSource = Nothing
        Me.cmbCenter.R_ConductorSource = Me.conDepartment
        Me.cmbCenter.R_EnableADD = True
        Me.cmbCenter.R_EnableEDIT = True
        Me.cmbCenter.Size = New System.Drawing.Size(231, 20)
        Me.cmbCenter.TabIndex = 5
        Me.cmbCenter.ValueMember = "_cCode"
        Me.cmbCenter.Visible = False
        '
        'preUserAssignment
        '
        Me.preUserAssignment.R_ConductorGridSource = Nothing
        Me.preUserAssignment.R_ConductorSource = Me.conDepartment
        Me.preUserAssignment.R_CopyAccess = True
        Me.preUserAssignment.R_DockIndex = 1
        Me.preUserAssignment.R_EnableHASDATA = True
        Me.preUserAssignment.R_HeaderTitle = ""
        '
        'btnLoad
        '
        Me.btnLoad.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnLoad.Location = New System.Drawing.Point(395, 527)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.R_ConductorGridSource = Nothing
        Me.btnLoad.R_ConductorSource = Nothing
        Me.btnLoad.R_DescriptionId = Nothing
        Me.btnLoad.R_ResourceId = "_Load"
        Me.btnLoad.R_Title = Nothing
        Me.btnLoad.Size = New System.Drawing.Size(90, 24)
        Me.btnLoad.TabIndex = 23
        Me.btnLoad.Text = "Load"
        '
        'chkShowInactive
        '
        Me.chkShowInactive.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkShowInactive.Location = New System.Drawing.Point(685, 53)
        Me.chkShowInactive.Name = "chkShowInactive"
        Me.chkShowInactive.R_ConductorGridSource = Nothing
        Me.chkShowInactive.R_ConductorSource = Nothing
        Me.chkShowInactive.R_ResourceId = "_ShowInactiveData"
        Me.chkShowInactive.Size = New System.Drawing.Size(117, 18)
        Me.chkShowInactive.TabIndex = 24
        Me.chkShowInactive.Text = "Show Inactive Data"
        '
        'cmbProperty
        '
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CDESC"
        Me.cmbProperty.Location = New System.Drawing.Point(451, 12)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Me.conDepartment
        Me.cmbProperty.R_EnableOTHER = True
        Me.cmbProperty.Size = New System.Drawing.Size(335, 20)
        Me.cmbProperty.TabIndex = 26
        Me.cmbProperty.ValueMember = "CCODE"
        '
        'R_RadLabel15
        '
        Me.R_RadLabel15.AutoSize = False
        Me.R_RadLabel15.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel15.Location = New System.Drawing.Point(345, 12)
        Me.R_RadLabel15.Name = "R_RadLabel15"
        Me.R_RadLabel15.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Header
        Me.R_RadLabel15.R_ResourceId = "_Property"
        Me.R_RadLabel15.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel15.TabIndex = 25
        Me.R_RadLabel15.Text = "_Property"
        '
        'bsCmbProperty
        '
        Me.bsCmbProperty.DataSource = GetType(GSM00500Common.GSM00500CommonDTO)
        '
        'bsDepartment
        '
        Me.bsDepartment.DataSource = GetType(GSM00500Front.GSM00500ServiceRef.GSM00500DTO)
        '
        'bsCmbCenterCode
        '
        Me.bsCmbCenterCode.DataSource = GetType(GSM00500Front.GSM00500ServiceRef.GSM00500DTO)
        '
        'bsTreeDepartment
        '
        Me.bsTreeDepartment.DataSource = GetType(GSM00500Front.GSM00500StreamingServiceRef.GSM00500TreeDTO)
        '
        'GSM00500
        '
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.cmbProperty)
        Me.Controls.Add(Me.R_RadLabel15)
        Me.Controls.Add(Me.chkShowInactive)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.cmbCenter)
        Me.Controls.Add(Me.trvDepartment)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtUpdateDate)
        Me.Controls.Add(Me.txtUpdateBy)
        Me.Controls.Add(Me.txtCreateDate)
        Me.Controls.Add(Me.txtCreateBy)
        Me.Controls.Add(Me.txtNonActiveDate)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.txtManagerName)
        Me.Controls.Add(Me.chkEveryone)
        Me.Controls.Add(Me.txtCenterName)
        Me.Controls.Add(Me.txtDeptName)
        Me.Controls.Add(Me.txtDeptCode)
        Me.Controls.Add(Me.spnLevel)
        Me.Controls.Add(Me.txtParentDepartment)
        Me.Controls.Add(Me.R_RadLabel14)
        Me.Controls.Add(Me.R_RadLabel13)
        Me.Controls.Add(Me.R_RadLabel12)
        Me.Controls.Add(Me.R_RadLabel11)
        Me.Controls.Add(Me.R_RadLabel10)
        Me.Controls.Add(Me.R_RadLabel9)
        Me.Controls.Add(Me.R_RadLabel8)
        Me.Controls.Add(Me.R_RadLabel7)
        Me.Controls.Add(Me.R_RadLabel6)
        Me.Controls.Add(Me.R_RadLabel5)
        Me.Controls.Add(Me.R_RadLabel4)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GSM00500"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtParentDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCenterName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEveryone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtManagerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNonActiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreateBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnActivate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trvDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLoad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbCenterCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTreeDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel10 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel12 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel13 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel14 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtParentDepartment As R_FrontEnd.R_RadTextBox
    Friend WithEvents spnLevel As R_FrontEnd.R_RadSpinEditor
    Friend WithEvents txtDeptCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtDeptName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCenterName As R_FrontEnd.R_RadTextBox
    Friend WithEvents chkEveryone As R_FrontEnd.R_RadCheckBox
    Friend WithEvents txtManagerName As R_FrontEnd.R_RadTextBox
    Friend WithEvents chkActive As R_FrontEnd.R_RadCheckBox
    Friend WithEvents txtNonActiveDate As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCreateBy As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCreateDate As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUpdateBy As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUpdateDate As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnAdd As R_FrontEnd.R_Add
    Friend WithEvents btnEdit As R_FrontEnd.R_Edit
    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents bsTreeDepartment As System.Windows.Forms.BindingSource
    Friend WithEvents bsDepartment As System.Windows.Forms.BindingSource
    Friend WithEvents btnActivate As R_FrontEnd.R_RadButton
    Friend WithEvents btnSave As R_FrontEnd.R_Save
    Friend WithEvents btnCancel As R_FrontEnd.R_Cancel
    Friend WithEvents conDepartment As R_FrontEnd.R_Conductor
    Friend WithEvents trvDepartment As R_FrontEnd.R_RadTreeView
    Friend WithEvents bsCmbCenterCode As System.Windows.Forms.BindingSource
    Friend WithEvents cmbCenter As R_FrontEnd.R_RadDropDownList
    Friend WithEvents preUserAssignment As R_FrontEnd.R_PredefinedDock
    Friend WithEvents btnLoad As R_FrontEnd.R_PopUp
    Friend WithEvents chkShowInactive As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel15 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource

End Class
