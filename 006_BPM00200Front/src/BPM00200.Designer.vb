<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPM00200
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
        Dim GridViewTextBoxColumn41 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn42 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn43 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn44 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn45 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn46 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn47 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn48 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn36 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn37 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn38 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn39 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn40 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn26 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn27 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn28 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn29 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn19 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn20 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn21 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn22 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn17 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewImageColumn1 As R_FrontEnd.R_GridViewImageColumn = New R_FrontEnd.R_GridViewImageColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.pvTenantProfile = New R_FrontEnd.R_RadPageView(Me.components)
        Me.pvTenantList = New Telerik.WinControls.UI.RadPageViewPage()
        Me.btnRefresh = New R_FrontEnd.R_RadButton(Me.components)
        Me.gvTenantList = New R_FrontEnd.R_RadGridView(Me.components)
        Me.conBPM00200 = New R_FrontEnd.R_Conductor(Me.components)
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.pvTenantDetails = New Telerik.WinControls.UI.RadPageViewPage()
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel(Me.components)
        Me.R_Save1 = New R_FrontEnd.R_Save(Me.components)
        Me.R_Delete1 = New R_FrontEnd.R_Delete(Me.components)
        Me.R_Edit1 = New R_FrontEnd.R_Edit(Me.components)
        Me.R_Add1 = New R_FrontEnd.R_Add(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.gvTenantDetails = New R_FrontEnd.R_RadGridView(Me.components)
        Me.conGvTenantDetail = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.R_RadLabel11 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel12 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtphone12 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtemail2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadTextBox8 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtaddress2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtnpwp2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtId2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtTenantName2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtTenantId2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtProperty2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel10 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.pvTenantDocument = New Telerik.WinControls.UI.RadPageViewPage()
        Me.btnPopUpUpload = New R_FrontEnd.R_PopUp(Me.components)
        Me.btnView = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnUpload = New R_FrontEnd.R_RadButton(Me.components)
        Me.gvTenantDoc = New R_FrontEnd.R_RadGridView(Me.components)
        Me.txtTenantId3 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtProperty3 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel13 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel14 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsGvTenantList = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsBPM00200 = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsGvTenantDetails = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsTenantDocumentList = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.pvTenantProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvTenantProfile.SuspendLayout()
        Me.pvTenantList.SuspendLayout()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTenantList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTenantList.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conBPM00200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvTenantDetails.SuspendLayout()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Delete1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Add1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.gvTenantDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTenantDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGvTenantDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadLabel11.SuspendLayout()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtphone12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtemail2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtaddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtnpwp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenantName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenantId2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProperty2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadLabel9.SuspendLayout()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvTenantDocument.SuspendLayout()
        CType(Me.btnPopUpUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTenantDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTenantDoc.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenantId3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProperty3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvTenantList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBPM00200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvTenantDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTenantDocumentList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pvTenantProfile
        '
        Me.pvTenantProfile.Controls.Add(Me.pvTenantList)
        Me.pvTenantProfile.Controls.Add(Me.pvTenantDetails)
        Me.pvTenantProfile.Controls.Add(Me.pvTenantDocument)
        Me.pvTenantProfile.DefaultPage = Me.pvTenantList
        Me.pvTenantProfile.Location = New System.Drawing.Point(12, 12)
        Me.pvTenantProfile.Name = "pvTenantProfile"
        Me.pvTenantProfile.R_ConductorGridSource = Nothing
        Me.pvTenantProfile.R_ConductorSource = Nothing
        Me.pvTenantProfile.SelectedPage = Me.pvTenantDetails
        Me.pvTenantProfile.Size = New System.Drawing.Size(1253, 551)
        Me.pvTenantProfile.TabIndex = 0
        Me.pvTenantProfile.Text = "R_RadPageView1"
        '
        'pvTenantList
        '
        Me.pvTenantList.Controls.Add(Me.btnRefresh)
        Me.pvTenantList.Controls.Add(Me.gvTenantList)
        Me.pvTenantList.Controls.Add(Me.cmbProperty)
        Me.pvTenantList.Controls.Add(Me.R_RadLabel1)
        Me.pvTenantList.ItemSize = New System.Drawing.SizeF(66.0!, 24.0!)
        Me.pvTenantList.Location = New System.Drawing.Point(10, 33)
        Me.pvTenantList.Name = "pvTenantList"
        Me.pvTenantList.Size = New System.Drawing.Size(1232, 507)
        Me.pvTenantList.Text = "Tenant List"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(364, 15)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.R_ConductorGridSource = Nothing
        Me.btnRefresh.R_ConductorSource = Nothing
        Me.btnRefresh.R_DescriptionId = Nothing
        Me.btnRefresh.R_ResourceId = "Refresh"
        Me.btnRefresh.Size = New System.Drawing.Size(110, 24)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "Refresh"
        '
        'gvTenantList
        '
        Me.gvTenantList.EnableFastScrolling = True
        Me.gvTenantList.Location = New System.Drawing.Point(3, 59)
        Me.gvTenantList.MasterTemplate.AllowAddNewRow = False
        Me.gvTenantList.MasterTemplate.AllowDeleteRow = False
        Me.gvTenantList.MasterTemplate.AllowEditRow = False
        Me.gvTenantList.MasterTemplate.AutoGenerateColumns = False
        Me.gvTenantList.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn41.FieldName = "_CTENANT_ID"
        GridViewTextBoxColumn41.HeaderText = "_CTENANT_ID"
        GridViewTextBoxColumn41.IsAutoGenerated = True
        GridViewTextBoxColumn41.Name = "_CTENANT_ID"
        GridViewTextBoxColumn41.R_ResourceId = "_TenantId"
        GridViewTextBoxColumn41.R_UDT = Nothing
        GridViewTextBoxColumn41.Width = 156
        GridViewTextBoxColumn42.FieldName = "_CTENANT_NAME"
        GridViewTextBoxColumn42.HeaderText = "_CTENANT_NAME"
        GridViewTextBoxColumn42.IsAutoGenerated = True
        GridViewTextBoxColumn42.Name = "_CTENANT_NAME"
        GridViewTextBoxColumn42.R_ResourceId = "_TenantName"
        GridViewTextBoxColumn42.R_UDT = Nothing
        GridViewTextBoxColumn42.Width = 309
        GridViewTextBoxColumn43.FieldName = "_CTENANT_ADDRESS"
        GridViewTextBoxColumn43.HeaderText = "_CTENANT_ADDRESS"
        GridViewTextBoxColumn43.Name = "_CTENANT_ADDRESS"
        GridViewTextBoxColumn43.R_ResourceId = "_Address"
        GridViewTextBoxColumn43.R_UDT = Nothing
        GridViewTextBoxColumn43.Width = 323
        GridViewTextBoxColumn44.FieldName = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn44.HeaderText = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn44.IsAutoGenerated = True
        GridViewTextBoxColumn44.Name = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn44.R_ResourceId = "_EmailAddress"
        GridViewTextBoxColumn44.R_UDT = Nothing
        GridViewTextBoxColumn44.Width = 209
        GridViewTextBoxColumn45.FieldName = "_CPHONE_NO1"
        GridViewTextBoxColumn45.HeaderText = "_CPHONE_NO1"
        GridViewTextBoxColumn45.Name = "_CPHONE_NO1"
        GridViewTextBoxColumn45.R_ResourceId = "_PhoneNo"
        GridViewTextBoxColumn45.R_UDT = Nothing
        GridViewTextBoxColumn45.Width = 213
        Me.gvTenantList.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn41, GridViewTextBoxColumn42, GridViewTextBoxColumn43, GridViewTextBoxColumn44, GridViewTextBoxColumn45})
        Me.gvTenantList.MasterTemplate.DataSource = Me.bsGvTenantList
        Me.gvTenantList.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvTenantList.MasterTemplate.EnableFiltering = True
        Me.gvTenantList.MasterTemplate.EnableGrouping = False
        Me.gvTenantList.MasterTemplate.ShowFilteringRow = False
        Me.gvTenantList.MasterTemplate.ShowGroupedColumns = True
        Me.gvTenantList.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvTenantList.Name = "gvTenantList"
        Me.gvTenantList.R_ConductorGridSource = Nothing
        Me.gvTenantList.R_ConductorSource = Me.conBPM00200
        Me.gvTenantList.R_DataAdded = False
        Me.gvTenantList.R_GridType = R_FrontEnd.R_eGridType.PresentationGrid
        Me.gvTenantList.R_NewRowText = Nothing
        Me.gvTenantList.ShowHeaderCellButtons = True
        Me.gvTenantList.Size = New System.Drawing.Size(1226, 441)
        Me.gvTenantList.TabIndex = 2
        '
        'conBPM00200
        '
        Me.conBPM00200.R_BindingSource = Me.bsBPM00200
        Me.conBPM00200.R_ConductorParent = Nothing
        Me.conBPM00200.R_DisableDataNotFound = True
        Me.conBPM00200.R_IsHeader = True
        Me.conBPM00200.R_RadGroupBox = Nothing
        '
        'cmbProperty
        '
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CNAME"
        Me.cmbProperty.Location = New System.Drawing.Point(109, 18)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Nothing
        Me.cmbProperty.Size = New System.Drawing.Size(249, 20)
        Me.cmbProperty.TabIndex = 1
        Me.cmbProperty.ValueMember = "CCODE"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(3, 18)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel1.R_ResourceId = "_Property"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_Property"
        '
        'pvTenantDetails
        '
        Me.pvTenantDetails.Controls.Add(Me.R_Cancel1)
        Me.pvTenantDetails.Controls.Add(Me.R_Save1)
        Me.pvTenantDetails.Controls.Add(Me.R_Delete1)
        Me.pvTenantDetails.Controls.Add(Me.R_Edit1)
        Me.pvTenantDetails.Controls.Add(Me.R_Add1)
        Me.pvTenantDetails.Controls.Add(Me.R_RadGroupBox1)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel11)
        Me.pvTenantDetails.Controls.Add(Me.txtphone12)
        Me.pvTenantDetails.Controls.Add(Me.txtemail2)
        Me.pvTenantDetails.Controls.Add(Me.R_RadTextBox8)
        Me.pvTenantDetails.Controls.Add(Me.txtaddress2)
        Me.pvTenantDetails.Controls.Add(Me.txtnpwp2)
        Me.pvTenantDetails.Controls.Add(Me.txtId2)
        Me.pvTenantDetails.Controls.Add(Me.txtTenantName2)
        Me.pvTenantDetails.Controls.Add(Me.txtTenantId2)
        Me.pvTenantDetails.Controls.Add(Me.txtProperty2)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel9)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel8)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel7)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel6)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel5)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel4)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel3)
        Me.pvTenantDetails.Controls.Add(Me.R_RadLabel2)
        Me.pvTenantDetails.ItemSize = New System.Drawing.SizeF(83.0!, 24.0!)
        Me.pvTenantDetails.Location = New System.Drawing.Point(10, 33)
        Me.pvTenantDetails.Name = "pvTenantDetails"
        Me.pvTenantDetails.Size = New System.Drawing.Size(1232, 507)
        Me.pvTenantDetails.Text = "Tenant Details"
        '
        'R_Cancel1
        '
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(1119, 476)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.conBPM00200
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(110, 24)
        Me.R_Cancel1.TabIndex = 10
        Me.R_Cancel1.Text = "R_Cancel1"
        Me.R_Cancel1.Visible = False
        '
        'R_Save1
        '
        Me.R_Save1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Save1.Location = New System.Drawing.Point(1003, 476)
        Me.R_Save1.Name = "R_Save1"
        Me.R_Save1.R_ConductorSource = Me.conBPM00200
        Me.R_Save1.R_ResourceId = Nothing
        Me.R_Save1.Size = New System.Drawing.Size(110, 24)
        Me.R_Save1.TabIndex = 9
        Me.R_Save1.Text = "R_Save1"
        Me.R_Save1.Visible = False
        '
        'R_Delete1
        '
        Me.R_Delete1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Delete1.Location = New System.Drawing.Point(235, 476)
        Me.R_Delete1.Name = "R_Delete1"
        Me.R_Delete1.R_ConductorSource = Me.conBPM00200
        Me.R_Delete1.R_ResourceId = Nothing
        Me.R_Delete1.Size = New System.Drawing.Size(110, 24)
        Me.R_Delete1.TabIndex = 8
        Me.R_Delete1.Text = "R_Delete1"
        Me.R_Delete1.Visible = False
        '
        'R_Edit1
        '
        Me.R_Edit1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Edit1.Location = New System.Drawing.Point(119, 476)
        Me.R_Edit1.Name = "R_Edit1"
        Me.R_Edit1.R_ConductorSource = Me.conBPM00200
        Me.R_Edit1.R_ResourceId = Nothing
        Me.R_Edit1.Size = New System.Drawing.Size(110, 24)
        Me.R_Edit1.TabIndex = 7
        Me.R_Edit1.Text = "R_Edit1"
        Me.R_Edit1.Visible = False
        '
        'R_Add1
        '
        Me.R_Add1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Add1.Location = New System.Drawing.Point(3, 476)
        Me.R_Add1.Name = "R_Add1"
        Me.R_Add1.R_ConductorSource = Me.conBPM00200
        Me.R_Add1.R_ResourceId = Nothing
        Me.R_Add1.Size = New System.Drawing.Size(110, 24)
        Me.R_Add1.TabIndex = 6
        Me.R_Add1.Text = "R_Add1"
        Me.R_Add1.Visible = False
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.gvTenantDetails)
        Me.R_RadGroupBox1.HeaderText = ""
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(3, 256)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = Nothing
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(1226, 214)
        Me.R_RadGroupBox1.TabIndex = 5
        '
        'gvTenantDetails
        '
        Me.gvTenantDetails.EnableFastScrolling = True
        Me.gvTenantDetails.Location = New System.Drawing.Point(5, 0)
        Me.gvTenantDetails.MasterTemplate.AutoGenerateColumns = False
        Me.gvTenantDetails.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn46.FieldName = "_CBUILDING_NAME"
        GridViewTextBoxColumn46.HeaderText = "_CBUILDING_NAME"
        GridViewTextBoxColumn46.IsAutoGenerated = True
        GridViewTextBoxColumn46.Name = "_CBUILDING_NAME"
        GridViewTextBoxColumn46.R_EnableADD = True
        GridViewTextBoxColumn46.R_EnableEDIT = True
        GridViewTextBoxColumn46.R_ResourceId = "_gvBuilding"
        GridViewTextBoxColumn46.R_UDT = Nothing
        GridViewTextBoxColumn46.Width = 222
        GridViewTextBoxColumn47.FieldName = "_CFLOOR_NAME"
        GridViewTextBoxColumn47.HeaderText = "_CFLOOR_NAME"
        GridViewTextBoxColumn47.IsAutoGenerated = True
        GridViewTextBoxColumn47.Name = "_CFLOOR_NAME"
        GridViewTextBoxColumn47.R_EnableADD = True
        GridViewTextBoxColumn47.R_EnableEDIT = True
        GridViewTextBoxColumn47.R_ResourceId = "_gvFloor"
        GridViewTextBoxColumn47.R_UDT = Nothing
        GridViewTextBoxColumn47.Width = 222
        GridViewTextBoxColumn48.FieldName = "_CUNIT_ID"
        GridViewTextBoxColumn48.HeaderText = "_CUNIT_ID"
        GridViewTextBoxColumn48.MinWidth = 100
        GridViewTextBoxColumn48.Name = "_CUNIT_ID"
        GridViewTextBoxColumn48.R_EnableADD = True
        GridViewTextBoxColumn48.R_EnableEDIT = True
        GridViewTextBoxColumn48.R_ResourceId = "_gvUnit"
        GridViewTextBoxColumn48.R_UDT = Nothing
        GridViewTextBoxColumn48.Width = 100
        GridViewTextBoxColumn36.FieldName = "_CUNIT_TYPE_NAME"
        GridViewTextBoxColumn36.HeaderText = "_CUNIT_TYPE_NAME"
        GridViewTextBoxColumn36.IsAutoGenerated = True
        GridViewTextBoxColumn36.Name = "_CUNIT_TYPE_NAME"
        GridViewTextBoxColumn36.R_EnableADD = True
        GridViewTextBoxColumn36.R_EnableEDIT = True
        GridViewTextBoxColumn36.R_ResourceId = "_gvUnitType"
        GridViewTextBoxColumn36.R_UDT = Nothing
        GridViewTextBoxColumn36.Width = 222
        GridViewTextBoxColumn37.FieldName = "_CUNIT_TYPE"
        GridViewTextBoxColumn37.HeaderText = "_CUNIT_TYPE"
        GridViewTextBoxColumn37.IsAutoGenerated = True
        GridViewTextBoxColumn37.IsVisible = False
        GridViewTextBoxColumn37.Name = "_CUNIT_TYPE"
        GridViewTextBoxColumn37.R_EnableADD = True
        GridViewTextBoxColumn37.R_EnableEDIT = True
        GridViewTextBoxColumn37.R_ResourceId = "_gvUnitType"
        GridViewTextBoxColumn37.R_UDT = Nothing
        GridViewTextBoxColumn37.Width = 203
        GridViewTextBoxColumn38.FieldName = "_CAGGREEMENT_NO"
        GridViewTextBoxColumn38.HeaderText = "_CAGGREEMENT_NO"
        GridViewTextBoxColumn38.IsAutoGenerated = True
        GridViewTextBoxColumn38.Name = "_CAGGREEMENT_NO"
        GridViewTextBoxColumn38.R_EnableADD = True
        GridViewTextBoxColumn38.R_EnableEDIT = True
        GridViewTextBoxColumn38.R_ResourceId = "_gvAgreementNo"
        GridViewTextBoxColumn38.R_UDT = Nothing
        GridViewTextBoxColumn38.Width = 176
        GridViewTextBoxColumn39.FieldName = "_CSTRATA_STATUS"
        GridViewTextBoxColumn39.HeaderText = "_CSTRATA_STATUS"
        GridViewTextBoxColumn39.IsAutoGenerated = True
        GridViewTextBoxColumn39.MinWidth = 130
        GridViewTextBoxColumn39.Name = "_CSTRATA_STATUS"
        GridViewTextBoxColumn39.R_EnableADD = True
        GridViewTextBoxColumn39.R_EnableEDIT = True
        GridViewTextBoxColumn39.R_ResourceId = "_gvStrataStatus"
        GridViewTextBoxColumn39.R_UDT = Nothing
        GridViewTextBoxColumn39.Width = 130
        GridViewTextBoxColumn40.FieldName = "_CLEASE_STATUS"
        GridViewTextBoxColumn40.HeaderText = "_CLEASE_STATUS"
        GridViewTextBoxColumn40.MinWidth = 130
        GridViewTextBoxColumn40.Name = "_CLEASE_STATUS"
        GridViewTextBoxColumn40.R_EnableADD = True
        GridViewTextBoxColumn40.R_EnableEDIT = True
        GridViewTextBoxColumn40.R_ResourceId = "_gvLeaseStatus"
        GridViewTextBoxColumn40.R_UDT = Nothing
        GridViewTextBoxColumn40.Width = 130
        GridViewTextBoxColumn26.FieldName = "_CPROPERTY_ID"
        GridViewTextBoxColumn26.HeaderText = "_CPROPERTY_ID"
        GridViewTextBoxColumn26.IsAutoGenerated = True
        GridViewTextBoxColumn26.IsVisible = False
        GridViewTextBoxColumn26.Name = "_CPROPERTY_ID"
        GridViewTextBoxColumn26.R_ResourceId = Nothing
        GridViewTextBoxColumn26.R_UDT = Nothing
        GridViewTextBoxColumn26.Width = 101
        GridViewTextBoxColumn27.DataType = GetType(Integer)
        GridViewTextBoxColumn27.FieldName = "_CSEQ_NO"
        GridViewTextBoxColumn27.HeaderText = "_CSEQ_NO"
        GridViewTextBoxColumn27.IsAutoGenerated = True
        GridViewTextBoxColumn27.IsVisible = False
        GridViewTextBoxColumn27.Name = "_CSEQ_NO"
        GridViewTextBoxColumn27.R_ResourceId = Nothing
        GridViewTextBoxColumn27.R_UDT = Nothing
        GridViewTextBoxColumn27.Width = 110
        GridViewTextBoxColumn28.FieldName = "_CTENANT_ID"
        GridViewTextBoxColumn28.HeaderText = "_CTENANT_ID"
        GridViewTextBoxColumn28.IsAutoGenerated = True
        GridViewTextBoxColumn28.IsVisible = False
        GridViewTextBoxColumn28.Name = "_CTENANT_ID"
        GridViewTextBoxColumn28.R_ResourceId = Nothing
        GridViewTextBoxColumn28.R_UDT = Nothing
        GridViewTextBoxColumn28.Width = 121
        GridViewTextBoxColumn29.FieldName = "_CUSER_ID"
        GridViewTextBoxColumn29.HeaderText = "_CUSER_ID"
        GridViewTextBoxColumn29.IsAutoGenerated = True
        GridViewTextBoxColumn29.IsVisible = False
        GridViewTextBoxColumn29.Name = "_CUSER_ID"
        GridViewTextBoxColumn29.R_ResourceId = Nothing
        GridViewTextBoxColumn29.R_UDT = Nothing
        GridViewTextBoxColumn29.Width = 132
        Me.gvTenantDetails.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn46, GridViewTextBoxColumn47, GridViewTextBoxColumn48, GridViewTextBoxColumn36, GridViewTextBoxColumn37, GridViewTextBoxColumn38, GridViewTextBoxColumn39, GridViewTextBoxColumn40, GridViewTextBoxColumn26, GridViewTextBoxColumn27, GridViewTextBoxColumn28, GridViewTextBoxColumn29})
        Me.gvTenantDetails.MasterTemplate.DataSource = Me.bsGvTenantDetails
        Me.gvTenantDetails.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvTenantDetails.MasterTemplate.EnableFiltering = True
        Me.gvTenantDetails.MasterTemplate.EnableGrouping = False
        Me.gvTenantDetails.MasterTemplate.ShowFilteringRow = False
        Me.gvTenantDetails.MasterTemplate.ShowGroupedColumns = True
        Me.gvTenantDetails.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvTenantDetails.Name = "gvTenantDetails"
        Me.gvTenantDetails.R_ConductorGridSource = Me.conGvTenantDetail
        Me.gvTenantDetails.R_ConductorSource = Nothing
        Me.gvTenantDetails.R_DataAdded = False
        Me.gvTenantDetails.R_GridType = R_FrontEnd.R_eGridType.Original
        Me.gvTenantDetails.R_NewRowText = Nothing
        Me.gvTenantDetails.ShowHeaderCellButtons = True
        Me.gvTenantDetails.Size = New System.Drawing.Size(1216, 209)
        Me.gvTenantDetails.TabIndex = 0
        Me.gvTenantDetails.Text = "R_RadGridView2"
        '
        'conGvTenantDetail
        '
        Me.conGvTenantDetail.R_ConductorParent = Me.conBPM00200
        Me.conGvTenantDetail.R_RadGroupBox = Nothing
        '
        'R_RadLabel11
        '
        Me.R_RadLabel11.AutoSize = False
        Me.R_RadLabel11.Controls.Add(Me.R_RadLabel12)
        Me.R_RadLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel11.Location = New System.Drawing.Point(710, 82)
        Me.R_RadLabel11.Name = "R_RadLabel11"
        Me.R_RadLabel11.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel11.R_ResourceId = "_EmailAddress"
        Me.R_RadLabel11.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel11.TabIndex = 2
        Me.R_RadLabel11.Text = "_EmailAddress"
        '
        'R_RadLabel12
        '
        Me.R_RadLabel12.AutoSize = False
        Me.R_RadLabel12.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel12.Location = New System.Drawing.Point(3, 24)
        Me.R_RadLabel12.Name = "R_RadLabel12"
        Me.R_RadLabel12.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel12.R_ResourceId = Nothing
        Me.R_RadLabel12.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel12.TabIndex = 1
        Me.R_RadLabel12.Text = "R_RadLabel12"
        '
        'txtphone12
        '
        Me.txtphone12.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CPHONE_NO1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtphone12.Location = New System.Drawing.Point(816, 28)
        Me.txtphone12.MaxLength = 100
        Me.txtphone12.Name = "txtphone12"
        Me.txtphone12.R_ConductorGridSource = Nothing
        Me.txtphone12.R_ConductorSource = Me.conBPM00200
        Me.txtphone12.R_EnableADD = True
        Me.txtphone12.R_EnableEDIT = True
        Me.txtphone12.R_UDT = Nothing
        Me.txtphone12.Size = New System.Drawing.Size(300, 20)
        Me.txtphone12.TabIndex = 5
        '
        'txtemail2
        '
        Me.txtemail2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CEMAIL_ADDRESS", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtemail2.Location = New System.Drawing.Point(816, 80)
        Me.txtemail2.Name = "txtemail2"
        Me.txtemail2.R_ConductorGridSource = Nothing
        Me.txtemail2.R_ConductorSource = Me.conBPM00200
        Me.txtemail2.R_EnableADD = True
        Me.txtemail2.R_EnableEDIT = True
        Me.txtemail2.R_UDT = Nothing
        Me.txtemail2.Size = New System.Drawing.Size(300, 20)
        Me.txtemail2.TabIndex = 7
        '
        'R_RadTextBox8
        '
        Me.R_RadTextBox8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CPHONE_NO2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox8.Location = New System.Drawing.Point(816, 54)
        Me.R_RadTextBox8.Name = "R_RadTextBox8"
        Me.R_RadTextBox8.R_ConductorGridSource = Nothing
        Me.R_RadTextBox8.R_ConductorSource = Me.conBPM00200
        Me.R_RadTextBox8.R_EnableADD = True
        Me.R_RadTextBox8.R_EnableEDIT = True
        Me.R_RadTextBox8.R_UDT = Nothing
        Me.R_RadTextBox8.Size = New System.Drawing.Size(300, 20)
        Me.R_RadTextBox8.TabIndex = 6
        '
        'txtaddress2
        '
        Me.txtaddress2.AcceptsReturn = True
        Me.txtaddress2.AutoSize = False
        Me.txtaddress2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CTENANT_ADDRESS", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtaddress2.Location = New System.Drawing.Point(122, 133)
        Me.txtaddress2.MaxLength = 500
        Me.txtaddress2.Multiline = True
        Me.txtaddress2.Name = "txtaddress2"
        Me.txtaddress2.R_ConductorGridSource = Nothing
        Me.txtaddress2.R_ConductorSource = Me.conBPM00200
        Me.txtaddress2.R_EnableADD = True
        Me.txtaddress2.R_EnableEDIT = True
        Me.txtaddress2.R_UDT = Nothing
        Me.txtaddress2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtaddress2.Size = New System.Drawing.Size(300, 117)
        Me.txtaddress2.TabIndex = 4
        '
        'txtnpwp2
        '
        Me.txtnpwp2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CNPWP_NO", True))
        Me.txtnpwp2.Location = New System.Drawing.Point(122, 107)
        Me.txtnpwp2.MaxLength = 100
        Me.txtnpwp2.Name = "txtnpwp2"
        Me.txtnpwp2.R_ConductorGridSource = Nothing
        Me.txtnpwp2.R_ConductorSource = Me.conBPM00200
        Me.txtnpwp2.R_EnableADD = True
        Me.txtnpwp2.R_EnableEDIT = True
        Me.txtnpwp2.R_UDT = Nothing
        Me.txtnpwp2.Size = New System.Drawing.Size(300, 20)
        Me.txtnpwp2.TabIndex = 3
        '
        'txtId2
        '
        Me.txtId2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CID_NO", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtId2.Location = New System.Drawing.Point(122, 81)
        Me.txtId2.MaxLength = 100
        Me.txtId2.Name = "txtId2"
        Me.txtId2.R_ConductorGridSource = Nothing
        Me.txtId2.R_ConductorSource = Me.conBPM00200
        Me.txtId2.R_EnableADD = True
        Me.txtId2.R_EnableEDIT = True
        Me.txtId2.R_UDT = Nothing
        Me.txtId2.Size = New System.Drawing.Size(300, 20)
        Me.txtId2.TabIndex = 2
        '
        'txtTenantName2
        '
        Me.txtTenantName2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CTENANT_NAME", True))
        Me.txtTenantName2.Location = New System.Drawing.Point(122, 55)
        Me.txtTenantName2.MaxLength = 100
        Me.txtTenantName2.Name = "txtTenantName2"
        Me.txtTenantName2.R_ConductorGridSource = Nothing
        Me.txtTenantName2.R_ConductorSource = Me.conBPM00200
        Me.txtTenantName2.R_EnableADD = True
        Me.txtTenantName2.R_EnableEDIT = True
        Me.txtTenantName2.R_UDT = Nothing
        Me.txtTenantName2.Size = New System.Drawing.Size(300, 20)
        Me.txtTenantName2.TabIndex = 1
        '
        'txtTenantId2
        '
        Me.txtTenantId2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTenantId2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CTENANT_ID", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTenantId2.Location = New System.Drawing.Point(122, 29)
        Me.txtTenantId2.MaxLength = 100
        Me.txtTenantId2.Name = "txtTenantId2"
        Me.txtTenantId2.R_ConductorGridSource = Nothing
        Me.txtTenantId2.R_ConductorSource = Me.conBPM00200
        Me.txtTenantId2.R_EnableADD = True
        Me.txtTenantId2.R_UDT = Nothing
        Me.txtTenantId2.Size = New System.Drawing.Size(300, 20)
        Me.txtTenantId2.TabIndex = 0
        '
        'txtProperty2
        '
        Me.txtProperty2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProperty2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00200, "_CPROPERTY_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtProperty2.Enabled = False
        Me.txtProperty2.Location = New System.Drawing.Point(122, 3)
        Me.txtProperty2.Name = "txtProperty2"
        Me.txtProperty2.R_ConductorGridSource = Nothing
        Me.txtProperty2.R_ConductorSource = Me.conBPM00200
        Me.txtProperty2.R_UDT = Nothing
        Me.txtProperty2.Size = New System.Drawing.Size(300, 20)
        Me.txtProperty2.TabIndex = 2
        '
        'R_RadLabel9
        '
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Controls.Add(Me.R_RadLabel10)
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(710, 56)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel9.R_ResourceId = "_PhoneNo2"
        Me.R_RadLabel9.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel9.TabIndex = 1
        Me.R_RadLabel9.Text = "_PhoneNo2"
        '
        'R_RadLabel10
        '
        Me.R_RadLabel10.AutoSize = False
        Me.R_RadLabel10.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel10.Location = New System.Drawing.Point(3, 24)
        Me.R_RadLabel10.Name = "R_RadLabel10"
        Me.R_RadLabel10.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel10.R_ResourceId = Nothing
        Me.R_RadLabel10.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel10.TabIndex = 1
        Me.R_RadLabel10.Text = "R_RadLabel10"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(710, 30)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel8.R_ResourceId = "_PhoneNo1"
        Me.R_RadLabel8.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel8.TabIndex = 1
        Me.R_RadLabel8.Text = "_PhoneNo1"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(3, 133)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel7.R_ResourceId = "_Address"
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 1
        Me.R_RadLabel7.Text = "_Address"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(3, 106)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel6.R_ResourceId = "_NPWPNo"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 1
        Me.R_RadLabel6.Text = "_NPWPNo"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(3, 80)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel5.R_ResourceId = "_IdentityNo"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 1
        Me.R_RadLabel5.Text = "_IdentityNo"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(3, 56)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel4.R_ResourceId = "_TenantName"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 1
        Me.R_RadLabel4.Text = "_TenantName"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(3, 29)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel3.R_ResourceId = "_TenantId"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 1
        Me.R_RadLabel3.Text = "_TenantId"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(3, 4)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel2.R_ResourceId = "_Property"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 0
        Me.R_RadLabel2.Text = "_Property"
        '
        'pvTenantDocument
        '
        Me.pvTenantDocument.Controls.Add(Me.btnPopUpUpload)
        Me.pvTenantDocument.Controls.Add(Me.btnView)
        Me.pvTenantDocument.Controls.Add(Me.btnUpload)
        Me.pvTenantDocument.Controls.Add(Me.gvTenantDoc)
        Me.pvTenantDocument.Controls.Add(Me.txtTenantId3)
        Me.pvTenantDocument.Controls.Add(Me.txtProperty3)
        Me.pvTenantDocument.Controls.Add(Me.R_RadLabel13)
        Me.pvTenantDocument.Controls.Add(Me.R_RadLabel14)
        Me.pvTenantDocument.ItemSize = New System.Drawing.SizeF(107.0!, 24.0!)
        Me.pvTenantDocument.Location = New System.Drawing.Point(10, 37)
        Me.pvTenantDocument.Name = "pvTenantDocument"
        Me.pvTenantDocument.Size = New System.Drawing.Size(1232, 503)
        Me.pvTenantDocument.Text = "Tenant Documents"
        '
        'btnPopUpUpload
        '
        Me.btnPopUpUpload.Location = New System.Drawing.Point(610, 476)
        Me.btnPopUpUpload.Name = "btnPopUpUpload"
        Me.btnPopUpUpload.R_ConductorGridSource = Nothing
        Me.btnPopUpUpload.R_ConductorSource = Me.conBPM00200
        Me.btnPopUpUpload.R_DescriptionId = Nothing
        Me.btnPopUpUpload.R_EnableOTHER = True
        Me.btnPopUpUpload.R_ResourceId = "_Upload"
        Me.btnPopUpUpload.R_Title = Nothing
        Me.btnPopUpUpload.Size = New System.Drawing.Size(110, 24)
        Me.btnPopUpUpload.TabIndex = 11
        Me.btnPopUpUpload.Text = "_Upload"
        Me.btnPopUpUpload.Visible = False
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(726, 476)
        Me.btnView.Name = "btnView"
        Me.btnView.R_ConductorGridSource = Nothing
        Me.btnView.R_ConductorSource = Me.conBPM00200
        Me.btnView.R_DescriptionId = Nothing
        Me.btnView.R_EnableHASDATA = True
        Me.btnView.R_ResourceId = "_View"
        Me.btnView.Size = New System.Drawing.Size(110, 24)
        Me.btnView.TabIndex = 10
        Me.btnView.Text = "_View"
        Me.btnView.Visible = False
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(483, 476)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.R_ConductorGridSource = Nothing
        Me.btnUpload.R_ConductorSource = Me.conBPM00200
        Me.btnUpload.R_DescriptionId = Nothing
        Me.btnUpload.R_EnableOTHER = True
        Me.btnUpload.R_ResourceId = "_Upload"
        Me.btnUpload.Size = New System.Drawing.Size(110, 24)
        Me.btnUpload.TabIndex = 9
        Me.btnUpload.Text = "_Upload"
        Me.btnUpload.Visible = False
        '
        'gvTenantDoc
        '
        Me.gvTenantDoc.EnableFastScrolling = True
        Me.gvTenantDoc.Location = New System.Drawing.Point(7, 90)
        Me.gvTenantDoc.MasterTemplate.AllowAddNewRow = False
        Me.gvTenantDoc.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn19.FieldName = "_CBUILDING_NAME"
        GridViewTextBoxColumn19.HeaderText = "_CBUILDING_NAME"
        GridViewTextBoxColumn19.IsAutoGenerated = True
        GridViewTextBoxColumn19.Name = "_CBUILDING_NAME"
        GridViewTextBoxColumn19.Width = 49
        GridViewTextBoxColumn20.FieldName = "_CCOMPANY_ID"
        GridViewTextBoxColumn20.HeaderText = "_CCOMPANY_ID"
        GridViewTextBoxColumn20.IsAutoGenerated = True
        GridViewTextBoxColumn20.Name = "_CCOMPANY_ID"
        GridViewTextBoxColumn20.Width = 49
        GridViewTextBoxColumn21.FieldName = "_CDOCUMENT_TYPE"
        GridViewTextBoxColumn21.HeaderText = "_CDOCUMENT_TYPE"
        GridViewTextBoxColumn21.IsAutoGenerated = True
        GridViewTextBoxColumn21.Name = "_CDOCUMENT_TYPE"
        GridViewTextBoxColumn21.Width = 49
        GridViewTextBoxColumn22.FieldName = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn22.HeaderText = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn22.IsAutoGenerated = True
        GridViewTextBoxColumn22.Name = "_CEMAIL_ADDRESS"
        GridViewTextBoxColumn22.Width = 49
        GridViewTextBoxColumn23.FieldName = "_CID_NO"
        GridViewTextBoxColumn23.HeaderText = "_CID_NO"
        GridViewTextBoxColumn23.IsAutoGenerated = True
        GridViewTextBoxColumn23.Name = "_CID_NO"
        GridViewTextBoxColumn23.Width = 49
        GridViewTextBoxColumn12.FieldName = "_CLANG_ID"
        GridViewTextBoxColumn12.HeaderText = "_CLANG_ID"
        GridViewTextBoxColumn12.IsAutoGenerated = True
        GridViewTextBoxColumn12.Name = "_CLANG_ID"
        GridViewTextBoxColumn12.Width = 49
        GridViewTextBoxColumn13.FieldName = "_CNPWP_NO"
        GridViewTextBoxColumn13.HeaderText = "_CNPWP_NO"
        GridViewTextBoxColumn13.IsAutoGenerated = True
        GridViewTextBoxColumn13.Name = "_CNPWP_NO"
        GridViewTextBoxColumn13.Width = 49
        GridViewTextBoxColumn14.FieldName = "_CPHONE_NO1"
        GridViewTextBoxColumn14.HeaderText = "_CPHONE_NO1"
        GridViewTextBoxColumn14.IsAutoGenerated = True
        GridViewTextBoxColumn14.Name = "_CPHONE_NO1"
        GridViewTextBoxColumn14.Width = 49
        GridViewTextBoxColumn15.FieldName = "_CPHONE_NO2"
        GridViewTextBoxColumn15.HeaderText = "_CPHONE_NO2"
        GridViewTextBoxColumn15.IsAutoGenerated = True
        GridViewTextBoxColumn15.Name = "_CPHONE_NO2"
        GridViewTextBoxColumn15.Width = 49
        GridViewTextBoxColumn16.FieldName = "_CPROPERTY_ID"
        GridViewTextBoxColumn16.HeaderText = "_CPROPERTY_ID"
        GridViewTextBoxColumn16.IsAutoGenerated = True
        GridViewTextBoxColumn16.Name = "_CPROPERTY_ID"
        GridViewTextBoxColumn16.Width = 49
        GridViewTextBoxColumn17.FieldName = "_CPROPERTY_NAME"
        GridViewTextBoxColumn17.HeaderText = "_CPROPERTY_NAME"
        GridViewTextBoxColumn17.IsAutoGenerated = True
        GridViewTextBoxColumn17.Name = "_CPROPERTY_NAME"
        GridViewTextBoxColumn17.Width = 49
        GridViewTextBoxColumn1.FieldName = "_CTENANT_ADDRESS"
        GridViewTextBoxColumn1.HeaderText = "_CTENANT_ADDRESS"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "_CTENANT_ADDRESS"
        GridViewTextBoxColumn1.Width = 49
        GridViewTextBoxColumn2.FieldName = "_CTENANT_ID"
        GridViewTextBoxColumn2.HeaderText = "_CTENANT_ID"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "_CTENANT_ID"
        GridViewTextBoxColumn2.Width = 49
        GridViewTextBoxColumn4.FieldName = "_CTENANT_NAME"
        GridViewTextBoxColumn4.HeaderText = "_CTENANT_NAME"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "_CTENANT_NAME"
        GridViewTextBoxColumn4.Width = 49
        GridViewTextBoxColumn5.FieldName = "_CUSER_ID"
        GridViewTextBoxColumn5.HeaderText = "_CUSER_ID"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.Name = "_CUSER_ID"
        GridViewTextBoxColumn5.Width = 49
        GridViewImageColumn1.DataType = GetType(Byte())
        GridViewImageColumn1.FieldName = "_OFILE_NAME"
        GridViewImageColumn1.HeaderText = "_OFILE_NAME"
        GridViewImageColumn1.IsAutoGenerated = True
        GridViewImageColumn1.Name = "_OFILE_NAME"
        GridViewImageColumn1.Width = 49
        GridViewTextBoxColumn3.DataType = GetType(System.Collections.Generic.List(Of BPM00200Front.BPM00200ServiceRef.BPM00200StreamDTO))
        GridViewTextBoxColumn3.FieldName = "_OTENANT_PROPERTY_LIST"
        GridViewTextBoxColumn3.HeaderText = "_OTENANT_PROPERTY_LIST"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "_OTENANT_PROPERTY_LIST"
        GridViewTextBoxColumn3.Width = 41
        Me.gvTenantDoc.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn19, GridViewTextBoxColumn20, GridViewTextBoxColumn21, GridViewTextBoxColumn22, GridViewTextBoxColumn23, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewTextBoxColumn17, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewImageColumn1, GridViewTextBoxColumn3})
        Me.gvTenantDoc.MasterTemplate.DataSource = Me.bsTenantDocumentList
        Me.gvTenantDoc.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvTenantDoc.MasterTemplate.EnableFiltering = True
        Me.gvTenantDoc.MasterTemplate.EnableGrouping = False
        Me.gvTenantDoc.MasterTemplate.ShowFilteringRow = False
        Me.gvTenantDoc.MasterTemplate.ShowGroupedColumns = True
        Me.gvTenantDoc.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvTenantDoc.Name = "gvTenantDoc"
        Me.gvTenantDoc.R_ConductorGridSource = Nothing
        Me.gvTenantDoc.R_ConductorSource = Nothing
        Me.gvTenantDoc.R_DataAdded = False
        Me.gvTenantDoc.R_NewRowText = Nothing
        Me.gvTenantDoc.ReadOnly = True
        Me.gvTenantDoc.ShowHeaderCellButtons = True
        Me.gvTenantDoc.Size = New System.Drawing.Size(829, 380)
        Me.gvTenantDoc.TabIndex = 8
        Me.gvTenantDoc.Text = "R_RadGridView1"
        '
        'txtTenantId3
        '
        Me.txtTenantId3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTenantId3.Enabled = False
        Me.txtTenantId3.Location = New System.Drawing.Point(122, 29)
        Me.txtTenantId3.Name = "txtTenantId3"
        Me.txtTenantId3.R_ConductorGridSource = Nothing
        Me.txtTenantId3.R_ConductorSource = Nothing
        Me.txtTenantId3.R_UDT = Nothing
        Me.txtTenantId3.Size = New System.Drawing.Size(300, 20)
        Me.txtTenantId3.TabIndex = 7
        '
        'txtProperty3
        '
        Me.txtProperty3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProperty3.Enabled = False
        Me.txtProperty3.Location = New System.Drawing.Point(122, 3)
        Me.txtProperty3.Name = "txtProperty3"
        Me.txtProperty3.R_ConductorGridSource = Nothing
        Me.txtProperty3.R_ConductorSource = Nothing
        Me.txtProperty3.R_UDT = Nothing
        Me.txtProperty3.Size = New System.Drawing.Size(300, 20)
        Me.txtProperty3.TabIndex = 6
        '
        'R_RadLabel13
        '
        Me.R_RadLabel13.AutoSize = False
        Me.R_RadLabel13.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel13.Location = New System.Drawing.Point(3, 29)
        Me.R_RadLabel13.Name = "R_RadLabel13"
        Me.R_RadLabel13.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel13.R_ResourceId = "_TenantId"
        Me.R_RadLabel13.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel13.TabIndex = 5
        Me.R_RadLabel13.Text = "_TenantId"
        '
        'R_RadLabel14
        '
        Me.R_RadLabel14.AutoSize = False
        Me.R_RadLabel14.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel14.Location = New System.Drawing.Point(3, 4)
        Me.R_RadLabel14.Name = "R_RadLabel14"
        Me.R_RadLabel14.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel14.R_ResourceId = "_Property"
        Me.R_RadLabel14.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel14.TabIndex = 4
        Me.R_RadLabel14.Text = "_Property"
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'bsCmbProperty
        '
        Me.bsCmbProperty.DataSource = GetType(BPM00200Common.BPM00200StreamDTO)
        '
        'bsGvTenantList
        '
        Me.bsGvTenantList.DataSource = GetType(BPM00200Front.BPM00200ServiceRef.BPM00200DTO)
        '
        'bsBPM00200
        '
        Me.bsBPM00200.DataSource = GetType(BPM00200Front.BPM00200ServiceRef.BPM00200DTO)
        '
        'bsGvTenantDetails
        '
        Me.bsGvTenantDetails.DataSource = GetType(BPM00200Front.BPM00200ServiceRef.BPM00200StreamDTO)
        '
        'bsTenantDocumentList
        '
        Me.bsTenantDocumentList.DataSource = GetType(BPM00200Front.BPM00200ServiceRef.BPM00200DTO)
        '
        'BPM00200
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.pvTenantProfile)
        Me.Name = "BPM00200"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.pvTenantProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvTenantProfile.ResumeLayout(False)
        Me.pvTenantList.ResumeLayout(False)
        Me.pvTenantList.PerformLayout()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTenantList.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTenantList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conBPM00200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvTenantDetails.ResumeLayout(False)
        Me.pvTenantDetails.PerformLayout()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Delete1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Add1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        CType(Me.gvTenantDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTenantDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGvTenantDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadLabel11.ResumeLayout(False)
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtphone12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtemail2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtaddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtnpwp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenantName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenantId2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProperty2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadLabel9.ResumeLayout(False)
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvTenantDocument.ResumeLayout(False)
        Me.pvTenantDocument.PerformLayout()
        CType(Me.btnPopUpUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTenantDoc.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTenantDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenantId3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProperty3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvTenantList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBPM00200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvTenantDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTenantDocumentList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pvTenantProfile As R_FrontEnd.R_RadPageView
    Friend WithEvents pvTenantList As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents pvTenantDetails As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents pvTenantDocument As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents btnRefresh As R_FrontEnd.R_RadButton
    Friend WithEvents gvTenantList As R_FrontEnd.R_RadGridView
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtProperty2 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel10 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtTenantId2 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtemail2 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadTextBox8 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtphone12 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtaddress2 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtnpwp2 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtId2 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtTenantName2 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel12 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents gvTenantDetails As R_FrontEnd.R_RadGridView
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents R_Save1 As R_FrontEnd.R_Save
    Friend WithEvents R_Delete1 As R_FrontEnd.R_Delete
    Friend WithEvents R_Edit1 As R_FrontEnd.R_Edit
    Friend WithEvents R_Add1 As R_FrontEnd.R_Add
    Friend WithEvents txtTenantId3 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtProperty3 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel13 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel14 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnView As R_FrontEnd.R_RadButton
    Friend WithEvents btnUpload As R_FrontEnd.R_RadButton
    Friend WithEvents gvTenantDoc As R_FrontEnd.R_RadGridView
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource
    Friend WithEvents bsGvTenantList As System.Windows.Forms.BindingSource
    Friend WithEvents bsGvTenantDetails As System.Windows.Forms.BindingSource
    Friend WithEvents conBPM00200 As R_FrontEnd.R_Conductor
    Friend WithEvents bsBPM00200 As System.Windows.Forms.BindingSource
    Friend WithEvents bsTenantDocumentList As System.Windows.Forms.BindingSource
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnPopUpUpload As R_FrontEnd.R_PopUp
    Friend WithEvents conGvTenantDetail As R_FrontEnd.R_ConductorGrid

End Class
