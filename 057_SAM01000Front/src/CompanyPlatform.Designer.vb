<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompanyPlatform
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
        Me.gvPlatform = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGrid = New System.Windows.Forms.BindingSource(Me.components)
        Me.conDetail = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.cbVerificationService = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.txtPlatformName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPlatformTypeName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookupPlatformID = New R_FrontEnd.R_LookUp(Me.components)
        Me.btnLookupPlatformType = New R_FrontEnd.R_LookUp(Me.components)
        Me.TxtUpdateDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreateDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnCancel = New R_FrontEnd.R_Cancel(Me.components)
        Me.btnSave = New R_FrontEnd.R_Save(Me.components)
        Me.btnDelete = New R_FrontEnd.R_Delete(Me.components)
        Me.btnEdit = New R_FrontEnd.R_Edit(Me.components)
        Me.btnAdd = New R_FrontEnd.R_Add(Me.components)
        Me.txtUpdate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtAssemblyName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPlatformID = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPlatformType = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.gvPlatform, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvPlatform.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.cbVerificationService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlatformName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlatformTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupPlatformID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupPlatformType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtUpdateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssemblyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlatformID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlatformType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvPlatform
        '
        Me.gvPlatform.EnableFastScrolling = True
        Me.gvPlatform.Location = New System.Drawing.Point(12, 12)
        '
        'gvPlatform
        '
        Me.gvPlatform.MasterTemplate.AllowAddNewRow = False
        Me.gvPlatform.MasterTemplate.AllowDeleteRow = False
        Me.gvPlatform.MasterTemplate.AllowEditRow = False
        Me.gvPlatform.MasterTemplate.AutoGenerateColumns = False
        Me.gvPlatform.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        R_GridViewTextBoxColumn1.FieldName = "CPLATFORM_TYPE"
        R_GridViewTextBoxColumn1.HeaderText = "_CPLATFORM_TYPE"
        R_GridViewTextBoxColumn1.IsAutoGenerated = True
        R_GridViewTextBoxColumn1.Name = "CPLATFORM_TYPE"
        R_GridViewTextBoxColumn1.R_ResourceId = "_CPLATFORM_TYPE"
        R_GridViewTextBoxColumn1.R_UDT = Nothing
        R_GridViewTextBoxColumn1.Width = 272
        R_GridViewTextBoxColumn2.FieldName = "CPLATFORM_ID"
        R_GridViewTextBoxColumn2.HeaderText = "_CPLATFORM_ID"
        R_GridViewTextBoxColumn2.IsAutoGenerated = True
        R_GridViewTextBoxColumn2.Name = "CPLATFORM_ID"
        R_GridViewTextBoxColumn2.R_ResourceId = "_CPLATFORM_ID"
        R_GridViewTextBoxColumn2.R_UDT = Nothing
        R_GridViewTextBoxColumn2.Width = 271
        Me.gvPlatform.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewTextBoxColumn1, R_GridViewTextBoxColumn2})
        Me.gvPlatform.MasterTemplate.DataSource = Me.bsGrid
        Me.gvPlatform.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvPlatform.MasterTemplate.EnableFiltering = True
        Me.gvPlatform.MasterTemplate.EnableGrouping = False
        Me.gvPlatform.MasterTemplate.ShowFilteringRow = False
        Me.gvPlatform.MasterTemplate.ShowGroupedColumns = True
        Me.gvPlatform.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvPlatform.Name = "gvPlatform"
        Me.gvPlatform.R_ConductorGridSource = Nothing
        Me.gvPlatform.R_ConductorSource = Me.conDetail
        Me.gvPlatform.R_DataAdded = False
        Me.gvPlatform.R_EnableOTHER = True
        Me.gvPlatform.R_GridType = R_FrontEnd.R_eGridType.Other
        Me.gvPlatform.R_NewRowText = Nothing
        Me.gvPlatform.ShowHeaderCellButtons = True
        Me.gvPlatform.Size = New System.Drawing.Size(562, 176)
        Me.gvPlatform.TabIndex = 0
        Me.gvPlatform.Text = "R_RadGridView1"
        '
        'bsGrid
        '
        Me.bsGrid.DataSource = GetType(SAM01000Front.SAM01000StreamingServiceRef.PlatformDTOnon)
        '
        'conDetail
        '
        Me.conDetail.R_BindingSource = Me.bsDetail
        Me.conDetail.R_ConductorParent = Nothing
        Me.conDetail.R_IsHeader = True
        Me.conDetail.R_RadGroupBox = Nothing
        '
        'bsDetail
        '
        Me.bsDetail.DataSource = GetType(SAM01000Front.SAM01000PlatformServiceRef.PlatformDTO)
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.cbVerificationService)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPlatformName)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPlatformTypeName)
        Me.R_RadGroupBox1.Controls.Add(Me.btnLookupPlatformID)
        Me.R_RadGroupBox1.Controls.Add(Me.btnLookupPlatformType)
        Me.R_RadGroupBox1.Controls.Add(Me.TxtUpdateDate)
        Me.R_RadGroupBox1.Controls.Add(Me.txtCreateDate)
        Me.R_RadGroupBox1.Controls.Add(Me.btnCancel)
        Me.R_RadGroupBox1.Controls.Add(Me.btnSave)
        Me.R_RadGroupBox1.Controls.Add(Me.btnDelete)
        Me.R_RadGroupBox1.Controls.Add(Me.btnEdit)
        Me.R_RadGroupBox1.Controls.Add(Me.btnAdd)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUpdate)
        Me.R_RadGroupBox1.Controls.Add(Me.txtCreate)
        Me.R_RadGroupBox1.Controls.Add(Me.txtAssemblyName)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPlatformID)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPlatformType)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel5)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel4)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.HeaderText = "R_RadGroupBox1"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(12, 194)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_PlatformDetail"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(562, 211)
        Me.R_RadGroupBox1.TabIndex = 1
        Me.R_RadGroupBox1.Text = "R_RadGroupBox1"
        '
        'cbVerificationService
        '
        Me.cbVerificationService.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsDetail, "_LVERIFICATION_SERVICE", True))
        Me.cbVerificationService.Location = New System.Drawing.Point(122, 106)
        Me.cbVerificationService.Name = "cbVerificationService"
        Me.cbVerificationService.R_ConductorGridSource = Nothing
        Me.cbVerificationService.R_ConductorSource = Me.conDetail
        Me.cbVerificationService.R_EnableADD = True
        Me.cbVerificationService.R_EnableEDIT = True
        Me.cbVerificationService.R_ResourceId = "_LVERIFICATION_SERVICE"
        Me.cbVerificationService.Size = New System.Drawing.Size(106, 18)
        Me.cbVerificationService.TabIndex = 23
        Me.cbVerificationService.Text = "R_RadCheckBox1"
        '
        'txtPlatformName
        '
        Me.txtPlatformName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPLATFORM_NAME", True))
        Me.txtPlatformName.Enabled = False
        Me.txtPlatformName.Location = New System.Drawing.Point(188, 56)
        Me.txtPlatformName.Name = "txtPlatformName"
        Me.txtPlatformName.R_ConductorGridSource = Nothing
        Me.txtPlatformName.R_ConductorSource = Me.conDetail
        Me.txtPlatformName.R_UDT = Nothing
        Me.txtPlatformName.Size = New System.Drawing.Size(197, 20)
        Me.txtPlatformName.TabIndex = 22
        '
        'txtPlatformTypeName
        '
        Me.txtPlatformTypeName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPLATFORM_TYPE_NAME", True))
        Me.txtPlatformTypeName.Enabled = False
        Me.txtPlatformTypeName.Location = New System.Drawing.Point(188, 32)
        Me.txtPlatformTypeName.Name = "txtPlatformTypeName"
        Me.txtPlatformTypeName.R_ConductorGridSource = Nothing
        Me.txtPlatformTypeName.R_ConductorSource = Me.conDetail
        Me.txtPlatformTypeName.R_UDT = Nothing
        Me.txtPlatformTypeName.Size = New System.Drawing.Size(197, 20)
        Me.txtPlatformTypeName.TabIndex = 21
        '
        'btnLookupPlatformID
        '
        Me.btnLookupPlatformID.Location = New System.Drawing.Point(391, 56)
        Me.btnLookupPlatformID.Name = "btnLookupPlatformID"
        Me.btnLookupPlatformID.R_ConductorGridSource = Nothing
        Me.btnLookupPlatformID.R_ConductorSource = Me.conDetail
        Me.btnLookupPlatformID.R_DescriptionId = Nothing
        Me.btnLookupPlatformID.R_EnableADD = True
        Me.btnLookupPlatformID.R_EnableEDIT = True
        Me.btnLookupPlatformID.R_Field_Description = ""
        Me.btnLookupPlatformID.R_Field_Value = ""
        Me.btnLookupPlatformID.R_ResourceId = Nothing
        Me.btnLookupPlatformID.R_TextBox_Description = Nothing
        Me.btnLookupPlatformID.R_TextBox_Value = Nothing
        Me.btnLookupPlatformID.R_Title = Nothing
        Me.btnLookupPlatformID.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupPlatformID.TabIndex = 20
        Me.btnLookupPlatformID.Text = "..."
        '
        'btnLookupPlatformType
        '
        Me.btnLookupPlatformType.Location = New System.Drawing.Point(391, 32)
        Me.btnLookupPlatformType.Name = "btnLookupPlatformType"
        Me.btnLookupPlatformType.R_ConductorGridSource = Nothing
        Me.btnLookupPlatformType.R_ConductorSource = Me.conDetail
        Me.btnLookupPlatformType.R_DescriptionId = Nothing
        Me.btnLookupPlatformType.R_EnableADD = True
        Me.btnLookupPlatformType.R_Field_Description = ""
        Me.btnLookupPlatformType.R_Field_Value = ""
        Me.btnLookupPlatformType.R_ResourceId = Nothing
        Me.btnLookupPlatformType.R_TextBox_Description = Nothing
        Me.btnLookupPlatformType.R_TextBox_Value = Nothing
        Me.btnLookupPlatformType.R_Title = Nothing
        Me.btnLookupPlatformType.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupPlatformType.TabIndex = 19
        Me.btnLookupPlatformType.Text = "..."
        '
        'TxtUpdateDate
        '
        Me.TxtUpdateDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_DUPDATE_DATE", True))
        Me.TxtUpdateDate.Enabled = False
        Me.TxtUpdateDate.Location = New System.Drawing.Point(188, 154)
        Me.TxtUpdateDate.Name = "TxtUpdateDate"
        Me.TxtUpdateDate.R_ConductorGridSource = Nothing
        Me.TxtUpdateDate.R_ConductorSource = Me.conDetail
        Me.TxtUpdateDate.R_UDT = Nothing
        Me.TxtUpdateDate.Size = New System.Drawing.Size(197, 20)
        Me.TxtUpdateDate.TabIndex = 18
        '
        'txtCreateDate
        '
        Me.txtCreateDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_DCREATE_DATE", True))
        Me.txtCreateDate.Enabled = False
        Me.txtCreateDate.Location = New System.Drawing.Point(188, 130)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.R_ConductorGridSource = Nothing
        Me.txtCreateDate.R_ConductorSource = Me.conDetail
        Me.txtCreateDate.R_UDT = Nothing
        Me.txtCreateDate.Size = New System.Drawing.Size(197, 20)
        Me.txtCreateDate.TabIndex = 17
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(477, 182)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorSource = Me.conDetail
        Me.btnCancel.R_ResourceId = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "R_Cancel1"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(391, 182)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.R_ConductorSource = Me.conDetail
        Me.btnSave.R_ResourceId = Nothing
        Me.btnSave.Size = New System.Drawing.Size(80, 24)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "R_Save1"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(188, 182)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.R_ConductorSource = Me.conDetail
        Me.btnDelete.R_ResourceId = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(80, 24)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "R_Delete1"
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.Location = New System.Drawing.Point(102, 182)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.R_ConductorSource = Me.conDetail
        Me.btnEdit.R_ResourceId = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(80, 24)
        Me.btnEdit.TabIndex = 13
        Me.btnEdit.Text = "R_Edit1"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(16, 182)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.R_ConductorSource = Me.conDetail
        Me.btnAdd.R_ResourceId = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(80, 24)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "R_Add1"
        '
        'txtUpdate
        '
        Me.txtUpdate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CUPDATE_BY", True))
        Me.txtUpdate.Enabled = False
        Me.txtUpdate.Location = New System.Drawing.Point(122, 154)
        Me.txtUpdate.Name = "txtUpdate"
        Me.txtUpdate.R_ConductorGridSource = Nothing
        Me.txtUpdate.R_ConductorSource = Me.conDetail
        Me.txtUpdate.R_UDT = Nothing
        Me.txtUpdate.Size = New System.Drawing.Size(60, 20)
        Me.txtUpdate.TabIndex = 10
        '
        'txtCreate
        '
        Me.txtCreate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CCREATE_BY", True))
        Me.txtCreate.Enabled = False
        Me.txtCreate.Location = New System.Drawing.Point(122, 130)
        Me.txtCreate.Name = "txtCreate"
        Me.txtCreate.R_ConductorGridSource = Nothing
        Me.txtCreate.R_ConductorSource = Me.conDetail
        Me.txtCreate.R_UDT = Nothing
        Me.txtCreate.Size = New System.Drawing.Size(60, 20)
        Me.txtCreate.TabIndex = 9
        '
        'txtAssemblyName
        '
        Me.txtAssemblyName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CASSEMBLY_NAME", True))
        Me.txtAssemblyName.Location = New System.Drawing.Point(122, 80)
        Me.txtAssemblyName.Name = "txtAssemblyName"
        Me.txtAssemblyName.R_ConductorGridSource = Nothing
        Me.txtAssemblyName.R_ConductorSource = Me.conDetail
        Me.txtAssemblyName.R_EnableADD = True
        Me.txtAssemblyName.R_EnableEDIT = True
        Me.txtAssemblyName.R_UDT = Nothing
        Me.txtAssemblyName.Size = New System.Drawing.Size(263, 20)
        Me.txtAssemblyName.TabIndex = 8
        '
        'txtPlatformID
        '
        Me.txtPlatformID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPLATFORM_ID", True))
        Me.txtPlatformID.Location = New System.Drawing.Point(122, 56)
        Me.txtPlatformID.Name = "txtPlatformID"
        Me.txtPlatformID.R_ConductorGridSource = Nothing
        Me.txtPlatformID.R_ConductorSource = Me.conDetail
        Me.txtPlatformID.R_EnableADD = True
        Me.txtPlatformID.R_EnableEDIT = True
        Me.txtPlatformID.R_UDT = Nothing
        Me.txtPlatformID.Size = New System.Drawing.Size(60, 20)
        Me.txtPlatformID.TabIndex = 7
        '
        'txtPlatformType
        '
        Me.txtPlatformType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPLATFORM_TYPE", True))
        Me.txtPlatformType.Location = New System.Drawing.Point(122, 32)
        Me.txtPlatformType.Name = "txtPlatformType"
        Me.txtPlatformType.R_ConductorGridSource = Nothing
        Me.txtPlatformType.R_ConductorSource = Me.conDetail
        Me.txtPlatformType.R_EnableADD = True
        Me.txtPlatformType.R_UDT = Nothing
        Me.txtPlatformType.Size = New System.Drawing.Size(60, 20)
        Me.txtPlatformType.TabIndex = 6
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(16, 155)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel5.R_ResourceId = "_CUPDATE_BY"
        Me.R_RadLabel5.Size = New System.Drawing.Size(64, 18)
        Me.R_RadLabel5.TabIndex = 4
        Me.R_RadLabel5.Text = "Update By"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(16, 131)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel4.R_ResourceId = "_CCREATE_BY"
        Me.R_RadLabel4.Size = New System.Drawing.Size(64, 18)
        Me.R_RadLabel4.TabIndex = 3
        Me.R_RadLabel4.Text = "Create By"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(16, 81)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel3.R_ResourceId = "_CASSEMBLY_NAME"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 2
        Me.R_RadLabel3.Text = "R_RadLabel3"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(16, 57)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel2.R_ResourceId = "_CPLATFORM_ID"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "R_RadLabel2"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(16, 33)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel1.R_ResourceId = "_CPLATFORM_TYPE"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "R_RadLabel1"
        '
        'CompanyPlatform
        '
        Me.ClientSize = New System.Drawing.Size(586, 417)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.gvPlatform)
        Me.Name = "CompanyPlatform"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.gvPlatform.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvPlatform, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.cbVerificationService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlatformName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlatformTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupPlatformID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupPlatformType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtUpdateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssemblyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlatformID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlatformType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gvPlatform As R_FrontEnd.R_RadGridView
    Friend WithEvents conDetail As R_FrontEnd.R_Conductor
    Friend WithEvents bsGrid As System.Windows.Forms.BindingSource
    Friend WithEvents bsDetail As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtUpdate As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCreate As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtAssemblyName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPlatformID As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPlatformType As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnCancel As R_FrontEnd.R_Cancel
    Friend WithEvents btnSave As R_FrontEnd.R_Save
    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents btnEdit As R_FrontEnd.R_Edit
    Friend WithEvents btnAdd As R_FrontEnd.R_Add
    Friend WithEvents TxtUpdateDate As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCreateDate As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookupPlatformType As R_FrontEnd.R_LookUp
    Friend WithEvents btnLookupPlatformID As R_FrontEnd.R_LookUp
    Friend WithEvents txtPlatformName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPlatformTypeName As R_FrontEnd.R_RadTextBox
    Friend WithEvents cbVerificationService As R_FrontEnd.R_RadCheckBox
End Class
