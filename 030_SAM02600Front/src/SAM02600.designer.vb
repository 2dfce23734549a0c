<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SAM02600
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
        Dim gvPlatform_CPLATFORM_ID As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim gvPlatform_CPLATFORM_NAME As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim gvPlatform_CPLATFORM_CUSTOMER_ID As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim gvPlatform_CPLATFORM_APPLICATION_ID As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.gvPlatform = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGrid = New System.Windows.Forms.BindingSource(Me.components)
        Me.conDetail = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.btnCancel = New R_FrontEnd.R_Cancel(Me.components)
        Me.btnSave = New R_FrontEnd.R_Save(Me.components)
        Me.btnDelete = New R_FrontEnd.R_Delete(Me.components)
        Me.btnEdit = New R_FrontEnd.R_Edit(Me.components)
        Me.btnAdd = New R_FrontEnd.R_Add(Me.components)
        Me.txtAPIClientSecret = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtAPIClientId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtAPIURL = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUpdateDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUpdateBy = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreateDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreateBy = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPlatformAppId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPlatformCustId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPlatformName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPlatformId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.errProvider = New R_FrontEnd.R_ErrorProvider(Me.components)
        CType(Me.gvPlatform, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvPlatform.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPIClientSecret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPIClientId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPIURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreateBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlatformAppId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlatformCustId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlatformName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlatformId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvPlatform
        '
        Me.gvPlatform.EnableFastScrolling = True
        Me.gvPlatform.Location = New System.Drawing.Point(13, 13)
        '
        'gvPlatform.MasterTemplate
        '
        Me.gvPlatform.MasterTemplate.AllowAddNewRow = False
        Me.gvPlatform.MasterTemplate.AllowDeleteRow = False
        Me.gvPlatform.MasterTemplate.AllowEditRow = False
        Me.gvPlatform.MasterTemplate.AutoGenerateColumns = False
        Me.gvPlatform.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        gvPlatform_CPLATFORM_ID.FieldName = "_CPLATFORM_ID"
        gvPlatform_CPLATFORM_ID.HeaderText = "_CPLATFORM_ID"
        gvPlatform_CPLATFORM_ID.IsAutoGenerated = True
        gvPlatform_CPLATFORM_ID.Name = "_CPLATFORM_ID"
        gvPlatform_CPLATFORM_ID.R_ResourceId = "_CPLATFORM_ID"
        gvPlatform_CPLATFORM_ID.R_UDT = Nothing
        gvPlatform_CPLATFORM_ID.Width = 267
        gvPlatform_CPLATFORM_NAME.FieldName = "_CPLATFORM_NAME"
        gvPlatform_CPLATFORM_NAME.HeaderText = "_CPLATFORM_NAME"
        gvPlatform_CPLATFORM_NAME.IsAutoGenerated = True
        gvPlatform_CPLATFORM_NAME.Name = "_CPLATFORM_NAME"
        gvPlatform_CPLATFORM_NAME.R_ResourceId = "_CPLATFORM_NAME"
        gvPlatform_CPLATFORM_NAME.R_UDT = Nothing
        gvPlatform_CPLATFORM_NAME.Width = 267
        gvPlatform_CPLATFORM_CUSTOMER_ID.FieldName = "_CPLATFORM_CUSTOMER_ID"
        gvPlatform_CPLATFORM_CUSTOMER_ID.HeaderText = "_CPLATFORM_CUSTOMER_ID"
        gvPlatform_CPLATFORM_CUSTOMER_ID.IsAutoGenerated = True
        gvPlatform_CPLATFORM_CUSTOMER_ID.Name = "_CPLATFORM_CUSTOMER_ID"
        gvPlatform_CPLATFORM_CUSTOMER_ID.R_ResourceId = "_CPLATFORM_CUSTOMER_ID"
        gvPlatform_CPLATFORM_CUSTOMER_ID.R_UDT = Nothing
        gvPlatform_CPLATFORM_CUSTOMER_ID.Width = 267
        gvPlatform_CPLATFORM_APPLICATION_ID.FieldName = "_CPLATFORM_APPLICATION_ID"
        gvPlatform_CPLATFORM_APPLICATION_ID.HeaderText = "_CPLATFORM_APPLICATION_ID"
        gvPlatform_CPLATFORM_APPLICATION_ID.IsAutoGenerated = True
        gvPlatform_CPLATFORM_APPLICATION_ID.Name = "_CPLATFORM_APPLICATION_ID"
        gvPlatform_CPLATFORM_APPLICATION_ID.R_ResourceId = "_CPLATFORM_APPLICATION_ID"
        gvPlatform_CPLATFORM_APPLICATION_ID.R_UDT = Nothing
        gvPlatform_CPLATFORM_APPLICATION_ID.Width = 268
        Me.gvPlatform.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {gvPlatform_CPLATFORM_ID, gvPlatform_CPLATFORM_NAME, gvPlatform_CPLATFORM_CUSTOMER_ID, gvPlatform_CPLATFORM_APPLICATION_ID})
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
        Me.gvPlatform.R_GridType = R_FrontEnd.R_eGridType.R_Conventional
        Me.gvPlatform.R_NewRowText = Nothing
        Me.gvPlatform.ShowHeaderCellButtons = True
        Me.gvPlatform.Size = New System.Drawing.Size(1086, 223)
        Me.gvPlatform.TabIndex = 0
        Me.gvPlatform.Text = "R_RadGridView1"
        '
        'bsGrid
        '
        Me.bsGrid.DataSource = GetType(SAM02600Front.SAM02600ServiceRef.SAM02600DTO)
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
        Me.bsDetail.DataSource = GetType(SAM02600Front.SAM02600ServiceRef.SAM02600DTO)
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.btnCancel)
        Me.R_RadGroupBox1.Controls.Add(Me.btnSave)
        Me.R_RadGroupBox1.Controls.Add(Me.btnDelete)
        Me.R_RadGroupBox1.Controls.Add(Me.btnEdit)
        Me.R_RadGroupBox1.Controls.Add(Me.btnAdd)
        Me.R_RadGroupBox1.Controls.Add(Me.txtAPIClientSecret)
        Me.R_RadGroupBox1.Controls.Add(Me.txtAPIClientId)
        Me.R_RadGroupBox1.Controls.Add(Me.txtAPIURL)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUpdateDate)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUpdateBy)
        Me.R_RadGroupBox1.Controls.Add(Me.txtCreateDate)
        Me.R_RadGroupBox1.Controls.Add(Me.txtCreateBy)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPlatformAppId)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPlatformCustId)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPlatformName)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPlatformId)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel9)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel8)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel7)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel6)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel5)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel4)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.HeaderText = "R_RadGroupBox1"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(12, 253)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadGroupBox1.R_ResourceId = "_HeaderGroupBox"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(1087, 229)
        Me.R_RadGroupBox1.TabIndex = 1
        Me.R_RadGroupBox1.Text = "R_RadGroupBox1"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(971, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorSource = Me.conDetail
        Me.btnCancel.R_ResourceId = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "R_Cancel1"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(855, 200)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.R_ConductorSource = Me.conDetail
        Me.btnSave.R_ResourceId = Nothing
        Me.btnSave.Size = New System.Drawing.Size(110, 24)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "R_Save1"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(260, 200)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.R_ConductorSource = Me.conDetail
        Me.btnDelete.R_ResourceId = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(110, 24)
        Me.btnDelete.TabIndex = 22
        Me.btnDelete.Text = "R_Delete1"
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.Location = New System.Drawing.Point(144, 200)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.R_ConductorSource = Me.conDetail
        Me.btnEdit.R_ResourceId = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(110, 24)
        Me.btnEdit.TabIndex = 21
        Me.btnEdit.Text = "R_Edit1"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(28, 200)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.R_ConductorSource = Me.conDetail
        Me.btnAdd.R_ResourceId = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(110, 24)
        Me.btnAdd.TabIndex = 20
        Me.btnAdd.Text = "R_Add1"
        '
        'txtAPIClientSecret
        '
        Me.txtAPIClientSecret.AcceptsReturn = True
        Me.txtAPIClientSecret.AutoSize = False
        Me.txtAPIClientSecret.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CAPI_CLIENT_SECRET", True))
        Me.txtAPIClientSecret.Location = New System.Drawing.Point(614, 127)
        Me.txtAPIClientSecret.Multiline = True
        Me.txtAPIClientSecret.Name = "txtAPIClientSecret"
        Me.txtAPIClientSecret.R_ConductorGridSource = Nothing
        Me.txtAPIClientSecret.R_ConductorSource = Me.conDetail
        Me.txtAPIClientSecret.R_EnableADD = True
        Me.txtAPIClientSecret.R_EnableEDIT = True
        Me.txtAPIClientSecret.R_UDT = Nothing
        Me.txtAPIClientSecret.Size = New System.Drawing.Size(447, 67)
        Me.txtAPIClientSecret.TabIndex = 19
        '
        'txtAPIClientId
        '
        Me.txtAPIClientId.AcceptsReturn = True
        Me.txtAPIClientId.AutoSize = False
        Me.txtAPIClientId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CAPI_CLIENT_ID", True))
        Me.txtAPIClientId.Location = New System.Drawing.Point(614, 55)
        Me.txtAPIClientId.Multiline = True
        Me.txtAPIClientId.Name = "txtAPIClientId"
        Me.txtAPIClientId.R_ConductorGridSource = Nothing
        Me.txtAPIClientId.R_ConductorSource = Me.conDetail
        Me.txtAPIClientId.R_EnableADD = True
        Me.txtAPIClientId.R_EnableEDIT = True
        Me.txtAPIClientId.R_UDT = Nothing
        Me.txtAPIClientId.Size = New System.Drawing.Size(447, 68)
        Me.txtAPIClientId.TabIndex = 18
        '
        'txtAPIURL
        '
        Me.txtAPIURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CAPI_URL", True))
        Me.txtAPIURL.Location = New System.Drawing.Point(614, 31)
        Me.txtAPIURL.Name = "txtAPIURL"
        Me.txtAPIURL.R_ConductorGridSource = Nothing
        Me.txtAPIURL.R_ConductorSource = Me.conDetail
        Me.txtAPIURL.R_EnableADD = True
        Me.txtAPIURL.R_EnableEDIT = True
        Me.txtAPIURL.R_UDT = Nothing
        Me.txtAPIURL.Size = New System.Drawing.Size(447, 20)
        Me.txtAPIURL.TabIndex = 17
        '
        'txtUpdateDate
        '
        Me.txtUpdateDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_DUPDATE_DATE", True))
        Me.txtUpdateDate.Enabled = False
        Me.txtUpdateDate.Location = New System.Drawing.Point(260, 151)
        Me.txtUpdateDate.Name = "txtUpdateDate"
        Me.txtUpdateDate.R_ConductorGridSource = Nothing
        Me.txtUpdateDate.R_ConductorSource = Me.conDetail
        Me.txtUpdateDate.R_UDT = Nothing
        Me.txtUpdateDate.Size = New System.Drawing.Size(180, 20)
        Me.txtUpdateDate.TabIndex = 16
        '
        'txtUpdateBy
        '
        Me.txtUpdateBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CUPDATE_BY", True))
        Me.txtUpdateBy.Enabled = False
        Me.txtUpdateBy.Location = New System.Drawing.Point(154, 151)
        Me.txtUpdateBy.Name = "txtUpdateBy"
        Me.txtUpdateBy.R_ConductorGridSource = Nothing
        Me.txtUpdateBy.R_ConductorSource = Me.conDetail
        Me.txtUpdateBy.R_UDT = Nothing
        Me.txtUpdateBy.Size = New System.Drawing.Size(100, 20)
        Me.txtUpdateBy.TabIndex = 15
        '
        'txtCreateDate
        '
        Me.txtCreateDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_DCREATE_DATE", True))
        Me.txtCreateDate.Enabled = False
        Me.txtCreateDate.Location = New System.Drawing.Point(260, 127)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.R_ConductorGridSource = Nothing
        Me.txtCreateDate.R_ConductorSource = Me.conDetail
        Me.txtCreateDate.R_UDT = Nothing
        Me.txtCreateDate.Size = New System.Drawing.Size(180, 20)
        Me.txtCreateDate.TabIndex = 14
        '
        'txtCreateBy
        '
        Me.txtCreateBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CCREATE_BY", True))
        Me.txtCreateBy.Enabled = False
        Me.txtCreateBy.Location = New System.Drawing.Point(154, 127)
        Me.txtCreateBy.Name = "txtCreateBy"
        Me.txtCreateBy.R_ConductorGridSource = Nothing
        Me.txtCreateBy.R_ConductorSource = Me.conDetail
        Me.txtCreateBy.R_UDT = Nothing
        Me.txtCreateBy.Size = New System.Drawing.Size(100, 20)
        Me.txtCreateBy.TabIndex = 13
        '
        'txtPlatformAppId
        '
        Me.txtPlatformAppId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPLATFORM_APPLICATION_ID", True))
        Me.txtPlatformAppId.Location = New System.Drawing.Point(154, 103)
        Me.txtPlatformAppId.Name = "txtPlatformAppId"
        Me.txtPlatformAppId.R_ConductorGridSource = Nothing
        Me.txtPlatformAppId.R_ConductorSource = Me.conDetail
        Me.txtPlatformAppId.R_EnableADD = True
        Me.txtPlatformAppId.R_EnableEDIT = True
        Me.txtPlatformAppId.R_UDT = Nothing
        Me.txtPlatformAppId.Size = New System.Drawing.Size(212, 20)
        Me.txtPlatformAppId.TabIndex = 12
        '
        'txtPlatformCustId
        '
        Me.txtPlatformCustId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPLATFORM_CUSTOMER_ID", True))
        Me.txtPlatformCustId.Location = New System.Drawing.Point(154, 79)
        Me.txtPlatformCustId.Name = "txtPlatformCustId"
        Me.txtPlatformCustId.R_ConductorGridSource = Nothing
        Me.txtPlatformCustId.R_ConductorSource = Me.conDetail
        Me.txtPlatformCustId.R_EnableADD = True
        Me.txtPlatformCustId.R_EnableEDIT = True
        Me.txtPlatformCustId.R_UDT = Nothing
        Me.txtPlatformCustId.Size = New System.Drawing.Size(212, 20)
        Me.txtPlatformCustId.TabIndex = 11
        '
        'txtPlatformName
        '
        Me.txtPlatformName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPLATFORM_NAME", True))
        Me.txtPlatformName.Location = New System.Drawing.Point(154, 55)
        Me.txtPlatformName.Name = "txtPlatformName"
        Me.txtPlatformName.R_ConductorGridSource = Nothing
        Me.txtPlatformName.R_ConductorSource = Me.conDetail
        Me.txtPlatformName.R_EnableADD = True
        Me.txtPlatformName.R_EnableEDIT = True
        Me.txtPlatformName.R_UDT = Nothing
        Me.txtPlatformName.Size = New System.Drawing.Size(212, 20)
        Me.txtPlatformName.TabIndex = 10
        '
        'txtPlatformId
        '
        Me.txtPlatformId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPLATFORM_ID", True))
        Me.txtPlatformId.Location = New System.Drawing.Point(154, 31)
        Me.txtPlatformId.Name = "txtPlatformId"
        Me.txtPlatformId.R_ConductorGridSource = Nothing
        Me.txtPlatformId.R_ConductorSource = Me.conDetail
        Me.txtPlatformId.R_EnableADD = True
        Me.txtPlatformId.R_UDT = Nothing
        Me.txtPlatformId.Size = New System.Drawing.Size(212, 20)
        Me.txtPlatformId.TabIndex = 9
        '
        'R_RadLabel9
        '
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(508, 128)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel9.R_ResourceId = "_CAPI_CLIENT_SECRET"
        Me.R_RadLabel9.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel9.TabIndex = 8
        Me.R_RadLabel9.Text = "R_RadLabel9"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(508, 56)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel8.R_ResourceId = "_CAPI_CLIENT_ID"
        Me.R_RadLabel8.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel8.TabIndex = 7
        Me.R_RadLabel8.Text = "R_RadLabel8"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(508, 32)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel7.R_ResourceId = "_CAPI_URL"
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 6
        Me.R_RadLabel7.Text = "R_RadLabel7"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(17, 152)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel6.R_ResourceId = "_Updated"
        Me.R_RadLabel6.Size = New System.Drawing.Size(131, 18)
        Me.R_RadLabel6.TabIndex = 5
        Me.R_RadLabel6.Text = "R_RadLabel6"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(17, 128)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel5.R_ResourceId = "_Created"
        Me.R_RadLabel5.Size = New System.Drawing.Size(131, 18)
        Me.R_RadLabel5.TabIndex = 4
        Me.R_RadLabel5.Text = "R_RadLabel5"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(17, 104)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel4.R_ResourceId = "_CPLATFORM_APPLICATION_ID"
        Me.R_RadLabel4.Size = New System.Drawing.Size(131, 18)
        Me.R_RadLabel4.TabIndex = 3
        Me.R_RadLabel4.Text = "Platform Application Id"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(17, 80)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel3.R_ResourceId = "_CPLATFORM_CUSTOMER_ID"
        Me.R_RadLabel3.Size = New System.Drawing.Size(131, 18)
        Me.R_RadLabel3.TabIndex = 2
        Me.R_RadLabel3.Text = "R_RadLabel3"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(17, 56)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel2.R_ResourceId = "_CPLATFORM_NAME"
        Me.R_RadLabel2.Size = New System.Drawing.Size(131, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "R_RadLabel2"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(17, 32)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Normal
        Me.R_RadLabel1.R_ResourceId = "_CPLATFORM_ID"
        Me.R_RadLabel1.Size = New System.Drawing.Size(131, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "R_RadLabel1"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        Me.errProvider.R_ConductorSource = Me.conDetail
        '
        'SAM02600
        '
        Me.ClientSize = New System.Drawing.Size(1105, 494)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.gvPlatform)
        Me.Name = "SAM02600"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.gvPlatform.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvPlatform, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPIClientSecret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPIClientId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPIURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreateBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlatformAppId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlatformCustId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlatformName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlatformId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gvPlatform As R_FrontEnd.R_RadGridView
    Friend WithEvents conDetail As R_FrontEnd.R_Conductor
    Friend WithEvents bsGrid As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtPlatformId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCreateBy As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPlatformAppId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPlatformCustId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPlatformName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCreateDate As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtAPIClientSecret As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtAPIClientId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtAPIURL As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUpdateDate As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUpdateBy As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnAdd As R_FrontEnd.R_Add
    Friend WithEvents btnCancel As R_FrontEnd.R_Cancel
    Friend WithEvents btnSave As R_FrontEnd.R_Save
    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents btnEdit As R_FrontEnd.R_Edit
    Friend WithEvents bsDetail As System.Windows.Forms.BindingSource
    Friend WithEvents errProvider As R_FrontEnd.R_ErrorProvider

End Class
