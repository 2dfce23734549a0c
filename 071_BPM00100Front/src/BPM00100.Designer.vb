Imports R_FrontEnd

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPM00100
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BPM00100))
        Me.bsCmbCity = New System.Windows.Forms.BindingSource(Me.components)
        Me.conBPM00100 = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsBPM00100 = New System.Windows.Forms.BindingSource(Me.components)
        Me.cbNew = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbActive = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbInactive = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.gvBPM00100 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvBPM00100 = New System.Windows.Forms.BindingSource(Me.components)
        Me.pvProperty = New R_FrontEnd.R_RadPageView(Me.components)
        Me.pvPropertyProfile = New Telerik.WinControls.UI.RadPageViewPage()
        Me.btnReason = New R_FrontEnd.R_PopUp(Me.components)
        Me.btnApproval = New R_FrontEnd.R_PopUp(Me.components)
        Me.btnUserAssignment = New R_FrontEnd.R_PopUp(Me.components)
        Me.cmbCity = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.tbStatusCd = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel(Me.components)
        Me.tbCountryCd = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbPicEmail = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_Save1 = New R_FrontEnd.R_Save(Me.components)
        Me.tbPicPhoneNo = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbPicPosition = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbPicName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbPhoneNo = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnInactive = New R_FrontEnd.R_RadButton(Me.components)
        Me.tbEmail = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_Add1 = New R_FrontEnd.R_Add(Me.components)
        Me.btnActive = New R_FrontEnd.R_RadButton(Me.components)
        Me.tbZipCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_Edit1 = New R_FrontEnd.R_Edit(Me.components)
        Me.cmbState = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbState = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_Delete1 = New R_FrontEnd.R_Delete(Me.components)
        Me.tbCountry = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbAddress = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbStatus = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbPropertyName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbPropertyId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel14 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel13 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel12 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel11 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel10 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.pvPropertyURL = New Telerik.WinControls.UI.RadPageViewPage()
        Me.txtPropertyInternalURL = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel18 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtPropertyInternalId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.cmbLanguage = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbLanguage = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel17 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtPropertyURL = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel16 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel15 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbLinkToBimasaktiCore = New R_FrontEnd.R_RadCheckBox(Me.components)
        CType(Me.bsCmbCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conBPM00100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBPM00100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBPM00100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBPM00100.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvBPM00100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pvProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvProperty.SuspendLayout()
        Me.pvPropertyProfile.SuspendLayout()
        CType(Me.btnReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUserAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStatusCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCountryCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPicEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPicPhoneNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPicPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPicName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPhoneNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Add1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbZipCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Delete1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPropertyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbPropertyId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvPropertyURL.SuspendLayout()
        CType(Me.txtPropertyInternalURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyInternalId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLanguage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbLanguage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbLinkToBimasaktiCore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bsCmbCity
        '
        Me.bsCmbCity.DataSource = GetType(BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.cmbBoxDTO)
        '
        'conBPM00100
        '
        Me.conBPM00100.R_BindingSource = Me.bsBPM00100
        Me.conBPM00100.R_ConductorParent = Nothing
        Me.conBPM00100.R_DisableDataNotFound = True
        Me.conBPM00100.R_IsHeader = True
        Me.conBPM00100.R_RadGroupBox = Nothing
        '
        'bsBPM00100
        '
        Me.bsBPM00100.DataSource = GetType(BPM00100ServiceRef.BPM00100DTO)
        '
        'cbNew
        '
        Me.cbNew.Location = New System.Drawing.Point(12, 12)
        Me.cbNew.Name = "cbNew"
        Me.cbNew.R_ConductorGridSource = Nothing
        Me.cbNew.R_ConductorSource = Me.conBPM00100
        Me.cbNew.R_EnableOTHER = True
        Me.cbNew.R_ResourceId = "_New"
        Me.cbNew.Size = New System.Drawing.Size(47, 18)
        Me.cbNew.TabIndex = 0
        Me.cbNew.Text = "_New"
        '
        'cbActive
        '
        Me.cbActive.Location = New System.Drawing.Point(124, 12)
        Me.cbActive.Name = "cbActive"
        Me.cbActive.R_ConductorGridSource = Nothing
        Me.cbActive.R_ConductorSource = Me.conBPM00100
        Me.cbActive.R_EnableOTHER = True
        Me.cbActive.R_ResourceId = "_Active"
        Me.cbActive.Size = New System.Drawing.Size(55, 18)
        Me.cbActive.TabIndex = 1
        Me.cbActive.Text = "_Active"
        '
        'cbInactive
        '
        Me.cbInactive.Location = New System.Drawing.Point(236, 12)
        Me.cbInactive.Name = "cbInactive"
        Me.cbInactive.R_ConductorGridSource = Nothing
        Me.cbInactive.R_ConductorSource = Me.conBPM00100
        Me.cbInactive.R_EnableOTHER = True
        Me.cbInactive.R_ResourceId = "_Inactive"
        Me.cbInactive.Size = New System.Drawing.Size(63, 18)
        Me.cbInactive.TabIndex = 2
        Me.cbInactive.Text = "_Inactive"
        '
        'gvBPM00100
        '
        Me.gvBPM00100.EnableFastScrolling = True
        Me.gvBPM00100.Location = New System.Drawing.Point(12, 36)
        Me.gvBPM00100.MasterTemplate.AllowAddNewRow = False
        Me.gvBPM00100.MasterTemplate.AllowDeleteRow = False
        Me.gvBPM00100.MasterTemplate.AllowEditRow = False
        Me.gvBPM00100.MasterTemplate.AutoGenerateColumns = False
        Me.gvBPM00100.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        R_GridViewTextBoxColumn1.FieldName = "_CPROPERTY_ID"
        R_GridViewTextBoxColumn1.HeaderText = "CPROPERTY_ID"
        R_GridViewTextBoxColumn1.MinWidth = 125
        R_GridViewTextBoxColumn1.Name = "_CPROPERTY_ID"
        R_GridViewTextBoxColumn1.R_ResourceId = "CPROPERTY_ID"
        R_GridViewTextBoxColumn1.R_UDT = Nothing
        R_GridViewTextBoxColumn1.Width = 125
        R_GridViewTextBoxColumn2.FieldName = "_CPROPERTY_NAME"
        R_GridViewTextBoxColumn2.HeaderText = "CPROPERTY_NAME"
        R_GridViewTextBoxColumn2.Name = "_CPROPERTY_NAME"
        R_GridViewTextBoxColumn2.R_ResourceId = "CPROPERTY_NAME"
        R_GridViewTextBoxColumn2.R_UDT = Nothing
        R_GridViewTextBoxColumn2.Width = 186
        Me.gvBPM00100.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewTextBoxColumn1, R_GridViewTextBoxColumn2})
        Me.gvBPM00100.MasterTemplate.DataSource = Me.bsGvBPM00100
        Me.gvBPM00100.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvBPM00100.MasterTemplate.EnableFiltering = True
        Me.gvBPM00100.MasterTemplate.EnableGrouping = False
        Me.gvBPM00100.MasterTemplate.ShowFilteringRow = False
        Me.gvBPM00100.MasterTemplate.ShowGroupedColumns = True
        Me.gvBPM00100.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvBPM00100.Name = "gvBPM00100"
        Me.gvBPM00100.R_ConductorGridSource = Nothing
        Me.gvBPM00100.R_ConductorSource = Me.conBPM00100
        Me.gvBPM00100.R_DataAdded = False
        Me.gvBPM00100.R_EnableOTHER = True
        Me.gvBPM00100.R_GridType = R_FrontEnd.R_eGridType.R_Browse
        Me.gvBPM00100.R_NewRowText = Nothing
        Me.gvBPM00100.ShowHeaderCellButtons = True
        Me.gvBPM00100.Size = New System.Drawing.Size(330, 527)
        Me.gvBPM00100.TabIndex = 2
        Me.gvBPM00100.Text = "R_RadGridView1"
        '
        'bsGvBPM00100
        '
        Me.bsGvBPM00100.DataSource = GetType(BPM00100ServiceRef.BPM00100DTO)
        '
        'pvProperty
        '
        Me.pvProperty.Controls.Add(Me.pvPropertyProfile)
        Me.pvProperty.Controls.Add(Me.pvPropertyURL)
        Me.pvProperty.DefaultPage = Me.pvPropertyProfile
        Me.pvProperty.Location = New System.Drawing.Point(348, 12)
        Me.pvProperty.Name = "pvProperty"
        Me.pvProperty.R_ConductorGridSource = Nothing
        Me.pvProperty.R_ConductorSource = Nothing
        Me.pvProperty.SelectedPage = Me.pvPropertyURL
        Me.pvProperty.Size = New System.Drawing.Size(917, 559)
        Me.pvProperty.TabIndex = 3
        Me.pvProperty.Text = "R_RadPageView1"
        '
        'pvPropertyProfile
        '
        Me.pvPropertyProfile.Controls.Add(Me.btnReason)
        Me.pvPropertyProfile.Controls.Add(Me.btnApproval)
        Me.pvPropertyProfile.Controls.Add(Me.btnUserAssignment)
        Me.pvPropertyProfile.Controls.Add(Me.cmbCity)
        Me.pvPropertyProfile.Controls.Add(Me.tbStatusCd)
        Me.pvPropertyProfile.Controls.Add(Me.R_Cancel1)
        Me.pvPropertyProfile.Controls.Add(Me.tbCountryCd)
        Me.pvPropertyProfile.Controls.Add(Me.tbPicEmail)
        Me.pvPropertyProfile.Controls.Add(Me.R_Save1)
        Me.pvPropertyProfile.Controls.Add(Me.tbPicPhoneNo)
        Me.pvPropertyProfile.Controls.Add(Me.tbPicPosition)
        Me.pvPropertyProfile.Controls.Add(Me.tbPicName)
        Me.pvPropertyProfile.Controls.Add(Me.tbPhoneNo)
        Me.pvPropertyProfile.Controls.Add(Me.btnInactive)
        Me.pvPropertyProfile.Controls.Add(Me.tbEmail)
        Me.pvPropertyProfile.Controls.Add(Me.R_Add1)
        Me.pvPropertyProfile.Controls.Add(Me.btnActive)
        Me.pvPropertyProfile.Controls.Add(Me.tbZipCode)
        Me.pvPropertyProfile.Controls.Add(Me.R_Edit1)
        Me.pvPropertyProfile.Controls.Add(Me.cmbState)
        Me.pvPropertyProfile.Controls.Add(Me.R_Delete1)
        Me.pvPropertyProfile.Controls.Add(Me.tbCountry)
        Me.pvPropertyProfile.Controls.Add(Me.tbAddress)
        Me.pvPropertyProfile.Controls.Add(Me.tbStatus)
        Me.pvPropertyProfile.Controls.Add(Me.tbPropertyName)
        Me.pvPropertyProfile.Controls.Add(Me.tbPropertyId)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel14)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel13)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel12)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel11)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel10)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel9)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel8)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel7)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel6)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel5)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel4)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel3)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel2)
        Me.pvPropertyProfile.Controls.Add(Me.R_RadLabel1)
        Me.pvPropertyProfile.ItemSize = New System.Drawing.SizeF(91.0!, 28.0!)
        Me.pvPropertyProfile.Location = New System.Drawing.Point(10, 37)
        Me.pvPropertyProfile.Name = "pvPropertyProfile"
        Me.pvPropertyProfile.Size = New System.Drawing.Size(896, 511)
        Me.pvPropertyProfile.Text = "PropertyProfile"
        '
        'btnReason
        '
        Me.btnReason.Location = New System.Drawing.Point(592, 116)
        Me.btnReason.Name = "btnReason"
        Me.btnReason.R_ConductorGridSource = Nothing
        Me.btnReason.R_ConductorSource = Nothing
        Me.btnReason.R_DescriptionId = Nothing
        Me.btnReason.R_ResourceId = Nothing
        Me.btnReason.R_Title = Nothing
        Me.btnReason.Size = New System.Drawing.Size(110, 24)
        Me.btnReason.TabIndex = 16
        Me.btnReason.Text = "Reason"
        Me.btnReason.Visible = False
        '
        'btnApproval
        '
        Me.btnApproval.Location = New System.Drawing.Point(592, 86)
        Me.btnApproval.Name = "btnApproval"
        Me.btnApproval.R_ConductorGridSource = Nothing
        Me.btnApproval.R_ConductorSource = Nothing
        Me.btnApproval.R_DescriptionId = Nothing
        Me.btnApproval.R_ResourceId = Nothing
        Me.btnApproval.R_Title = Nothing
        Me.btnApproval.Size = New System.Drawing.Size(110, 24)
        Me.btnApproval.TabIndex = 15
        Me.btnApproval.Text = "Approval"
        Me.btnApproval.Visible = False
        '
        'btnUserAssignment
        '
        Me.btnUserAssignment.Location = New System.Drawing.Point(557, 484)
        Me.btnUserAssignment.Name = "btnUserAssignment"
        Me.btnUserAssignment.R_ConductorGridSource = Nothing
        Me.btnUserAssignment.R_ConductorSource = Me.conBPM00100
        Me.btnUserAssignment.R_DescriptionId = Nothing
        Me.btnUserAssignment.R_ResourceId = "UserAssignment"
        Me.btnUserAssignment.R_Title = Nothing
        Me.btnUserAssignment.Size = New System.Drawing.Size(110, 24)
        Me.btnUserAssignment.TabIndex = 14
        Me.btnUserAssignment.Text = "UserAssignment"
        '
        'cmbCity
        '
        Me.cmbCity.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsBPM00100, "_CCITY", True))
        Me.cmbCity.DataSource = Me.bsCmbCity
        Me.cmbCity.DisplayMember = "_CDESC"
        Me.cmbCity.Location = New System.Drawing.Point(109, 223)
        Me.cmbCity.Name = "cmbCity"
        Me.cmbCity.R_ConductorGridSource = Nothing
        Me.cmbCity.R_ConductorSource = Me.conBPM00100
        Me.cmbCity.R_EnableADD = True
        Me.cmbCity.R_EnableEDIT = True
        Me.cmbCity.Size = New System.Drawing.Size(251, 20)
        Me.cmbCity.TabIndex = 4
        Me.cmbCity.ValueMember = "_CCODE"
        '
        'tbStatusCd
        '
        Me.tbStatusCd.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CPROPERTY_STATUS", True))
        Me.tbStatusCd.Location = New System.Drawing.Point(803, 26)
        Me.tbStatusCd.Name = "tbStatusCd"
        Me.tbStatusCd.R_ConductorGridSource = Nothing
        Me.tbStatusCd.R_ConductorSource = Me.conBPM00100
        Me.tbStatusCd.R_UDT = Nothing
        Me.tbStatusCd.Size = New System.Drawing.Size(90, 20)
        Me.tbStatusCd.TabIndex = 4
        Me.tbStatusCd.Visible = False
        '
        'R_Cancel1
        '
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(804, 484)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.conBPM00100
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(90, 24)
        Me.R_Cancel1.TabIndex = 13
        Me.R_Cancel1.Text = "R_Cancel1"
        '
        'tbCountryCd
        '
        Me.tbCountryCd.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CCOUNTRY_ID", True))
        Me.tbCountryCd.Enabled = False
        Me.tbCountryCd.Location = New System.Drawing.Point(366, 171)
        Me.tbCountryCd.Name = "tbCountryCd"
        Me.tbCountryCd.R_ConductorGridSource = Nothing
        Me.tbCountryCd.R_ConductorSource = Me.conBPM00100
        Me.tbCountryCd.R_UDT = Nothing
        Me.tbCountryCd.Size = New System.Drawing.Size(53, 20)
        Me.tbCountryCd.TabIndex = 4
        Me.tbCountryCd.Visible = False
        '
        'tbPicEmail
        '
        Me.tbPicEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CCONTACT_EMAIL", True))
        Me.tbPicEmail.Location = New System.Drawing.Point(583, 373)
        Me.tbPicEmail.MaxLength = 100
        Me.tbPicEmail.Name = "tbPicEmail"
        Me.tbPicEmail.R_ConductorGridSource = Nothing
        Me.tbPicEmail.R_ConductorSource = Me.conBPM00100
        Me.tbPicEmail.R_EnableADD = True
        Me.tbPicEmail.R_EnableEDIT = True
        Me.tbPicEmail.R_UDT = Nothing
        Me.tbPicEmail.Size = New System.Drawing.Size(310, 20)
        Me.tbPicEmail.TabIndex = 11
        '
        'R_Save1
        '
        Me.R_Save1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Save1.Location = New System.Drawing.Point(708, 484)
        Me.R_Save1.Name = "R_Save1"
        Me.R_Save1.R_ConductorSource = Me.conBPM00100
        Me.R_Save1.R_ResourceId = Nothing
        Me.R_Save1.Size = New System.Drawing.Size(90, 24)
        Me.R_Save1.TabIndex = 12
        Me.R_Save1.Text = "R_Save1"
        '
        'tbPicPhoneNo
        '
        Me.tbPicPhoneNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CCONTACT_NO", True))
        Me.tbPicPhoneNo.Location = New System.Drawing.Point(583, 347)
        Me.tbPicPhoneNo.MaxLength = 30
        Me.tbPicPhoneNo.Name = "tbPicPhoneNo"
        Me.tbPicPhoneNo.R_ConductorGridSource = Nothing
        Me.tbPicPhoneNo.R_ConductorSource = Me.conBPM00100
        Me.tbPicPhoneNo.R_EnableADD = True
        Me.tbPicPhoneNo.R_EnableEDIT = True
        Me.tbPicPhoneNo.R_UDT = Nothing
        Me.tbPicPhoneNo.Size = New System.Drawing.Size(310, 20)
        Me.tbPicPhoneNo.TabIndex = 10
        '
        'tbPicPosition
        '
        Me.tbPicPosition.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CCONTACT_POSITION", True))
        Me.tbPicPosition.Location = New System.Drawing.Point(109, 373)
        Me.tbPicPosition.MaxLength = 100
        Me.tbPicPosition.Name = "tbPicPosition"
        Me.tbPicPosition.R_ConductorGridSource = Nothing
        Me.tbPicPosition.R_ConductorSource = Me.conBPM00100
        Me.tbPicPosition.R_EnableADD = True
        Me.tbPicPosition.R_EnableEDIT = True
        Me.tbPicPosition.R_UDT = Nothing
        Me.tbPicPosition.Size = New System.Drawing.Size(310, 20)
        Me.tbPicPosition.TabIndex = 9
        '
        'tbPicName
        '
        Me.tbPicName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CCONTACT_NAME", True))
        Me.tbPicName.Location = New System.Drawing.Point(109, 347)
        Me.tbPicName.MaxLength = 100
        Me.tbPicName.Name = "tbPicName"
        Me.tbPicName.R_ConductorGridSource = Nothing
        Me.tbPicName.R_ConductorSource = Me.conBPM00100
        Me.tbPicName.R_EnableADD = True
        Me.tbPicName.R_EnableEDIT = True
        Me.tbPicName.R_UDT = Nothing
        Me.tbPicName.Size = New System.Drawing.Size(310, 20)
        Me.tbPicName.TabIndex = 8
        '
        'tbPhoneNo
        '
        Me.tbPhoneNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CPHONE_NO", True))
        Me.tbPhoneNo.Location = New System.Drawing.Point(583, 224)
        Me.tbPhoneNo.MaxLength = 30
        Me.tbPhoneNo.Name = "tbPhoneNo"
        Me.tbPhoneNo.R_ConductorGridSource = Nothing
        Me.tbPhoneNo.R_ConductorSource = Me.conBPM00100
        Me.tbPhoneNo.R_EnableADD = True
        Me.tbPhoneNo.R_EnableEDIT = True
        Me.tbPhoneNo.R_UDT = Nothing
        Me.tbPhoneNo.Size = New System.Drawing.Size(310, 20)
        Me.tbPhoneNo.TabIndex = 7
        '
        'btnInactive
        '
        Me.btnInactive.Location = New System.Drawing.Point(441, 484)
        Me.btnInactive.Name = "btnInactive"
        Me.btnInactive.R_ConductorGridSource = Nothing
        Me.btnInactive.R_ConductorSource = Me.conBPM00100
        Me.btnInactive.R_DescriptionId = Nothing
        Me.btnInactive.R_ResourceId = "_InActive"
        Me.btnInactive.Size = New System.Drawing.Size(110, 24)
        Me.btnInactive.TabIndex = 10
        Me.btnInactive.Text = "_InActive"
        '
        'tbEmail
        '
        Me.tbEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CCO_EMAIL", True))
        Me.tbEmail.Location = New System.Drawing.Point(583, 198)
        Me.tbEmail.MaxLength = 100
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.R_ConductorGridSource = Nothing
        Me.tbEmail.R_ConductorSource = Me.conBPM00100
        Me.tbEmail.R_EnableADD = True
        Me.tbEmail.R_EnableEDIT = True
        Me.tbEmail.R_UDT = Nothing
        Me.tbEmail.Size = New System.Drawing.Size(310, 20)
        Me.tbEmail.TabIndex = 6
        '
        'R_Add1
        '
        Me.R_Add1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Add1.Location = New System.Drawing.Point(4, 484)
        Me.R_Add1.Name = "R_Add1"
        Me.R_Add1.R_ConductorSource = Me.conBPM00100
        Me.R_Add1.R_ResourceId = Nothing
        Me.R_Add1.Size = New System.Drawing.Size(90, 24)
        Me.R_Add1.TabIndex = 6
        Me.R_Add1.Text = "R_Add1"
        '
        'btnActive
        '
        Me.btnActive.Location = New System.Drawing.Point(325, 484)
        Me.btnActive.Name = "btnActive"
        Me.btnActive.R_ConductorGridSource = Nothing
        Me.btnActive.R_ConductorSource = Me.conBPM00100
        Me.btnActive.R_DescriptionId = Nothing
        Me.btnActive.R_ResourceId = "_Active"
        Me.btnActive.Size = New System.Drawing.Size(110, 24)
        Me.btnActive.TabIndex = 9
        Me.btnActive.Text = "_Active"
        '
        'tbZipCode
        '
        Me.tbZipCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CZIP_CODE", True))
        Me.tbZipCode.Location = New System.Drawing.Point(583, 172)
        Me.tbZipCode.MaxLength = 10
        Me.tbZipCode.Name = "tbZipCode"
        Me.tbZipCode.R_ConductorGridSource = Nothing
        Me.tbZipCode.R_ConductorSource = Me.conBPM00100
        Me.tbZipCode.R_EnableADD = True
        Me.tbZipCode.R_EnableEDIT = True
        Me.tbZipCode.R_UDT = Nothing
        Me.tbZipCode.Size = New System.Drawing.Size(310, 20)
        Me.tbZipCode.TabIndex = 5
        '
        'R_Edit1
        '
        Me.R_Edit1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Edit1.Location = New System.Drawing.Point(100, 484)
        Me.R_Edit1.Name = "R_Edit1"
        Me.R_Edit1.R_ConductorSource = Me.conBPM00100
        Me.R_Edit1.R_ResourceId = Nothing
        Me.R_Edit1.Size = New System.Drawing.Size(90, 24)
        Me.R_Edit1.TabIndex = 7
        Me.R_Edit1.Text = "R_Edit1"
        '
        'cmbState
        '
        Me.cmbState.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsBPM00100, "_CSTATE_ID", True))
        Me.cmbState.DataSource = Me.bsCmbState
        Me.cmbState.DisplayMember = "_CDESC"
        Me.cmbState.Location = New System.Drawing.Point(109, 197)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.R_ConductorGridSource = Nothing
        Me.cmbState.R_ConductorSource = Me.conBPM00100
        Me.cmbState.R_EnableADD = True
        Me.cmbState.R_EnableEDIT = True
        Me.cmbState.Size = New System.Drawing.Size(251, 20)
        Me.cmbState.TabIndex = 3
        Me.cmbState.ValueMember = "_CCODE"
        '
        'bsCmbState
        '
        Me.bsCmbState.DataSource = GetType(BIMASAKTI_LookUp.BIMASAKTI_LookUpStreamingServiceRef.cmbBoxDTO)
        '
        'R_Delete1
        '
        Me.R_Delete1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Delete1.Location = New System.Drawing.Point(196, 484)
        Me.R_Delete1.Name = "R_Delete1"
        Me.R_Delete1.R_ConductorSource = Me.conBPM00100
        Me.R_Delete1.R_ResourceId = Nothing
        Me.R_Delete1.Size = New System.Drawing.Size(90, 24)
        Me.R_Delete1.TabIndex = 8
        Me.R_Delete1.Text = "R_Delete1"
        '
        'tbCountry
        '
        Me.tbCountry.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CCOUNTRY_NAME", True))
        Me.tbCountry.Enabled = False
        Me.tbCountry.Location = New System.Drawing.Point(109, 171)
        Me.tbCountry.Name = "tbCountry"
        Me.tbCountry.R_ConductorGridSource = Nothing
        Me.tbCountry.R_ConductorSource = Me.conBPM00100
        Me.tbCountry.R_UDT = Nothing
        Me.tbCountry.Size = New System.Drawing.Size(251, 20)
        Me.tbCountry.TabIndex = 3
        '
        'tbAddress
        '
        Me.tbAddress.AcceptsReturn = True
        Me.tbAddress.AutoSize = False
        Me.tbAddress.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CADDRESS", True))
        Me.tbAddress.Location = New System.Drawing.Point(109, 78)
        Me.tbAddress.MaxLength = 200
        Me.tbAddress.Multiline = True
        Me.tbAddress.Name = "tbAddress"
        Me.tbAddress.R_ConductorGridSource = Nothing
        Me.tbAddress.R_ConductorSource = Me.conBPM00100
        Me.tbAddress.R_EnableADD = True
        Me.tbAddress.R_EnableEDIT = True
        Me.tbAddress.R_UDT = Nothing
        Me.tbAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbAddress.Size = New System.Drawing.Size(310, 87)
        Me.tbAddress.TabIndex = 2
        '
        'tbStatus
        '
        Me.tbStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CPROPERTY_STATUS_NAME", True))
        Me.tbStatus.Enabled = False
        Me.tbStatus.Location = New System.Drawing.Point(583, 26)
        Me.tbStatus.Name = "tbStatus"
        Me.tbStatus.R_ConductorGridSource = Nothing
        Me.tbStatus.R_ConductorSource = Me.conBPM00100
        Me.tbStatus.R_UDT = Nothing
        Me.tbStatus.Size = New System.Drawing.Size(214, 20)
        Me.tbStatus.TabIndex = 3
        '
        'tbPropertyName
        '
        Me.tbPropertyName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CPROPERTY_NAME", True))
        Me.tbPropertyName.Location = New System.Drawing.Point(109, 52)
        Me.tbPropertyName.MaxLength = 200
        Me.tbPropertyName.Name = "tbPropertyName"
        Me.tbPropertyName.R_ConductorGridSource = Nothing
        Me.tbPropertyName.R_ConductorSource = Me.conBPM00100
        Me.tbPropertyName.R_EnableADD = True
        Me.tbPropertyName.R_EnableEDIT = True
        Me.tbPropertyName.R_UDT = Nothing
        Me.tbPropertyName.Size = New System.Drawing.Size(310, 20)
        Me.tbPropertyName.TabIndex = 1
        '
        'tbPropertyId
        '
        Me.tbPropertyId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPropertyId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CPROPERTY_ID", True))
        Me.tbPropertyId.Location = New System.Drawing.Point(109, 26)
        Me.tbPropertyId.MaxLength = 20
        Me.tbPropertyId.Name = "tbPropertyId"
        Me.tbPropertyId.R_ConductorGridSource = Nothing
        Me.tbPropertyId.R_ConductorSource = Me.conBPM00100
        Me.tbPropertyId.R_EnableADD = True
        Me.tbPropertyId.R_UDT = Nothing
        Me.tbPropertyId.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.tbPropertyId.Size = New System.Drawing.Size(200, 20)
        Me.tbPropertyId.TabIndex = 0
        '
        'R_RadLabel14
        '
        Me.R_RadLabel14.AutoSize = False
        Me.R_RadLabel14.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel14.Location = New System.Drawing.Point(477, 371)
        Me.R_RadLabel14.Name = "R_RadLabel14"
        Me.R_RadLabel14.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel14.R_ResourceId = "PICEmail"
        Me.R_RadLabel14.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel14.TabIndex = 1
        Me.R_RadLabel14.Text = "PICEmail"
        '
        'R_RadLabel13
        '
        Me.R_RadLabel13.AutoSize = False
        Me.R_RadLabel13.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel13.Location = New System.Drawing.Point(3, 372)
        Me.R_RadLabel13.Name = "R_RadLabel13"
        Me.R_RadLabel13.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel13.R_ResourceId = "PICPosition"
        Me.R_RadLabel13.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel13.TabIndex = 1
        Me.R_RadLabel13.Text = "PICPosition"
        '
        'R_RadLabel12
        '
        Me.R_RadLabel12.AutoSize = False
        Me.R_RadLabel12.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel12.Location = New System.Drawing.Point(477, 347)
        Me.R_RadLabel12.Name = "R_RadLabel12"
        Me.R_RadLabel12.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel12.R_ResourceId = "PICPhoneNo"
        Me.R_RadLabel12.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel12.TabIndex = 1
        Me.R_RadLabel12.Text = "PICPhoneNo"
        '
        'R_RadLabel11
        '
        Me.R_RadLabel11.AutoSize = False
        Me.R_RadLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel11.Location = New System.Drawing.Point(3, 348)
        Me.R_RadLabel11.Name = "R_RadLabel11"
        Me.R_RadLabel11.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel11.R_ResourceId = "PICName"
        Me.R_RadLabel11.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel11.TabIndex = 1
        Me.R_RadLabel11.Text = "PICName"
        '
        'R_RadLabel10
        '
        Me.R_RadLabel10.AutoSize = False
        Me.R_RadLabel10.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel10.Location = New System.Drawing.Point(477, 220)
        Me.R_RadLabel10.Name = "R_RadLabel10"
        Me.R_RadLabel10.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel10.R_ResourceId = "PhoneNo"
        Me.R_RadLabel10.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel10.TabIndex = 1
        Me.R_RadLabel10.Text = "PhoneNo"
        '
        'R_RadLabel9
        '
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(3, 221)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel9.R_ResourceId = "City"
        Me.R_RadLabel9.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel9.TabIndex = 1
        Me.R_RadLabel9.Text = "City"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(477, 196)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel8.R_ResourceId = "Email"
        Me.R_RadLabel8.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel8.TabIndex = 1
        Me.R_RadLabel8.Text = "Email"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(3, 197)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel7.R_ResourceId = "State"
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 1
        Me.R_RadLabel7.Text = "State"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(477, 172)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel6.R_ResourceId = "ZipCode"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 1
        Me.R_RadLabel6.Text = "ZipCode"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(3, 173)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel5.R_ResourceId = "Country"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 1
        Me.R_RadLabel5.Text = "Country"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(3, 75)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel4.R_ResourceId = "Address"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 1
        Me.R_RadLabel4.Text = "Address"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(3, 51)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel3.R_ResourceId = "PropertyName"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 1
        Me.R_RadLabel3.Text = "PropertyName"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(477, 27)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel2.R_ResourceId = "Status"
        Me.R_RadLabel2.Size = New System.Drawing.Size(85, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "Status"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(3, 27)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel1.R_ResourceId = "PropertyId"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "PropertyId"
        '
        'pvPropertyURL
        '
        Me.pvPropertyURL.Controls.Add(Me.txtPropertyInternalURL)
        Me.pvPropertyURL.Controls.Add(Me.R_RadLabel18)
        Me.pvPropertyURL.Controls.Add(Me.txtPropertyInternalId)
        Me.pvPropertyURL.Controls.Add(Me.cmbLanguage)
        Me.pvPropertyURL.Controls.Add(Me.R_RadLabel17)
        Me.pvPropertyURL.Controls.Add(Me.txtPropertyURL)
        Me.pvPropertyURL.Controls.Add(Me.R_RadLabel16)
        Me.pvPropertyURL.Controls.Add(Me.R_RadLabel15)
        Me.pvPropertyURL.Controls.Add(Me.cbLinkToBimasaktiCore)
        Me.pvPropertyURL.ItemSize = New System.Drawing.SizeF(82.0!, 28.0!)
        Me.pvPropertyURL.Location = New System.Drawing.Point(10, 37)
        Me.pvPropertyURL.Name = "pvPropertyURL"
        Me.pvPropertyURL.Size = New System.Drawing.Size(896, 511)
        Me.pvPropertyURL.Text = "Property URL"
        '
        'txtPropertyInternalURL
        '
        Me.txtPropertyInternalURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CINTERNAL_CO_ID_URL", True))
        Me.txtPropertyInternalURL.Location = New System.Drawing.Point(166, 104)
        Me.txtPropertyInternalURL.MaxLength = 100
        Me.txtPropertyInternalURL.Name = "txtPropertyInternalURL"
        Me.txtPropertyInternalURL.R_ConductorGridSource = Nothing
        Me.txtPropertyInternalURL.R_ConductorSource = Me.conBPM00100
        Me.txtPropertyInternalURL.R_EnableEDIT = True
        Me.txtPropertyInternalURL.R_UDT = Nothing
        Me.txtPropertyInternalURL.Size = New System.Drawing.Size(410, 20)
        Me.txtPropertyInternalURL.TabIndex = 9
        '
        'R_RadLabel18
        '
        Me.R_RadLabel18.AutoSize = False
        Me.R_RadLabel18.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel18.Location = New System.Drawing.Point(37, 100)
        Me.R_RadLabel18.Name = "R_RadLabel18"
        Me.R_RadLabel18.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel18.R_ResourceId = "PropertyInternalURL"
        Me.R_RadLabel18.Size = New System.Drawing.Size(123, 18)
        Me.R_RadLabel18.TabIndex = 8
        Me.R_RadLabel18.Text = "PropertyInternalURL"
        '
        'txtPropertyInternalId
        '
        Me.txtPropertyInternalId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CINTERNAL_CO_ID", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPropertyInternalId.Location = New System.Drawing.Point(166, 77)
        Me.txtPropertyInternalId.MaxLength = 20
        Me.txtPropertyInternalId.Name = "txtPropertyInternalId"
        Me.txtPropertyInternalId.R_ConductorGridSource = Nothing
        Me.txtPropertyInternalId.R_ConductorSource = Me.conBPM00100
        Me.txtPropertyInternalId.R_EnableEDIT = True
        Me.txtPropertyInternalId.R_UDT = Nothing
        Me.txtPropertyInternalId.Size = New System.Drawing.Size(410, 20)
        Me.txtPropertyInternalId.TabIndex = 5
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsBPM00100, "_CPROPERTY_LANGUAGE_ID", True))
        Me.cmbLanguage.DataSource = Me.bsCmbLanguage
        Me.cmbLanguage.DisplayMember = "CNAME"
        Me.cmbLanguage.Location = New System.Drawing.Point(166, 131)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.R_ConductorGridSource = Nothing
        Me.cmbLanguage.R_ConductorSource = Me.conBPM00100
        Me.cmbLanguage.R_EnableEDIT = True
        Me.cmbLanguage.Size = New System.Drawing.Size(200, 20)
        Me.cmbLanguage.TabIndex = 7
        Me.cmbLanguage.ValueMember = "CCODE"
        '
        'bsCmbLanguage
        '
        Me.bsCmbLanguage.DataSource = GetType(BPM00100Common.BPM00100StreamDTO)
        '
        'R_RadLabel17
        '
        Me.R_RadLabel17.AutoSize = False
        Me.R_RadLabel17.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel17.Location = New System.Drawing.Point(37, 125)
        Me.R_RadLabel17.Name = "R_RadLabel17"
        Me.R_RadLabel17.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel17.R_ResourceId = "Language"
        Me.R_RadLabel17.Size = New System.Drawing.Size(123, 18)
        Me.R_RadLabel17.TabIndex = 6
        Me.R_RadLabel17.Text = "Language"
        '
        'txtPropertyURL
        '
        Me.txtPropertyURL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00100, "_CCOMPANY_URL", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPropertyURL.Location = New System.Drawing.Point(166, 51)
        Me.txtPropertyURL.MaxLength = 100
        Me.txtPropertyURL.Name = "txtPropertyURL"
        Me.txtPropertyURL.R_ConductorGridSource = Nothing
        Me.txtPropertyURL.R_ConductorSource = Me.conBPM00100
        Me.txtPropertyURL.R_EnableEDIT = True
        Me.txtPropertyURL.R_UDT = Nothing
        Me.txtPropertyURL.Size = New System.Drawing.Size(410, 20)
        Me.txtPropertyURL.TabIndex = 5
        '
        'R_RadLabel16
        '
        Me.R_RadLabel16.AutoSize = False
        Me.R_RadLabel16.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel16.Location = New System.Drawing.Point(37, 78)
        Me.R_RadLabel16.Name = "R_RadLabel16"
        Me.R_RadLabel16.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel16.R_ResourceId = "PropertyInternalId"
        Me.R_RadLabel16.Size = New System.Drawing.Size(123, 18)
        Me.R_RadLabel16.TabIndex = 4
        Me.R_RadLabel16.Text = "PropertyInternalId"
        '
        'R_RadLabel15
        '
        Me.R_RadLabel15.AutoSize = False
        Me.R_RadLabel15.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel15.Location = New System.Drawing.Point(37, 52)
        Me.R_RadLabel15.Name = "R_RadLabel15"
        Me.R_RadLabel15.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eHeader
        Me.R_RadLabel15.R_ResourceId = "PropertyURL"
        Me.R_RadLabel15.Size = New System.Drawing.Size(123, 18)
        Me.R_RadLabel15.TabIndex = 4
        Me.R_RadLabel15.Text = "PropertyURL"
        '
        'cbLinkToBimasaktiCore
        '
        Me.cbLinkToBimasaktiCore.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsBPM00100, "_LLINK_TO_BIMASAKTI_CORE", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbLinkToBimasaktiCore.Location = New System.Drawing.Point(3, 28)
        Me.cbLinkToBimasaktiCore.Name = "cbLinkToBimasaktiCore"
        Me.cbLinkToBimasaktiCore.R_ConductorGridSource = Nothing
        Me.cbLinkToBimasaktiCore.R_ConductorSource = Me.conBPM00100
        Me.cbLinkToBimasaktiCore.R_EnableEDIT = True
        Me.cbLinkToBimasaktiCore.R_ResourceId = "LinkBimasaktiCore"
        Me.cbLinkToBimasaktiCore.Size = New System.Drawing.Size(111, 18)
        Me.cbLinkToBimasaktiCore.TabIndex = 0
        Me.cbLinkToBimasaktiCore.Text = "LinkBimasaktiCore"
        '
        'BPM00100
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.pvProperty)
        Me.Controls.Add(Me.gvBPM00100)
        Me.Controls.Add(Me.cbInactive)
        Me.Controls.Add(Me.cbActive)
        Me.Controls.Add(Me.cbNew)
        Me.Name = "BPM00100"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = resources.GetString("$this.Text")
        CType(Me.bsCmbCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conBPM00100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBPM00100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBPM00100.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBPM00100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvBPM00100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pvProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvProperty.ResumeLayout(False)
        Me.pvPropertyProfile.ResumeLayout(False)
        Me.pvPropertyProfile.PerformLayout()
        CType(Me.btnReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUserAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStatusCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCountryCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPicEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPicPhoneNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPicPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPicName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPhoneNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Add1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbZipCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Delete1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPropertyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbPropertyId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvPropertyURL.ResumeLayout(False)
        Me.pvPropertyURL.PerformLayout()
        CType(Me.txtPropertyInternalURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyInternalId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLanguage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbLanguage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbLinkToBimasaktiCore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbNew As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbActive As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbInactive As R_FrontEnd.R_RadCheckBox
    Friend WithEvents gvBPM00100 As R_FrontEnd.R_RadGridView
    Friend WithEvents pvProperty As R_FrontEnd.R_RadPageView
    Friend WithEvents pvPropertyProfile As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents R_RadLabel14 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel13 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel12 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel10 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents pvPropertyURL As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents R_Save1 As R_FrontEnd.R_Save
    Friend WithEvents btnInactive As R_FrontEnd.R_RadButton
    Friend WithEvents btnActive As R_FrontEnd.R_RadButton
    Friend WithEvents R_Delete1 As R_FrontEnd.R_Delete
    Friend WithEvents R_Edit1 As R_FrontEnd.R_Edit
    Friend WithEvents R_Add1 As R_FrontEnd.R_Add
    Friend WithEvents tbPicEmail As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbPicPhoneNo As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbPicPosition As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbPicName As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbPhoneNo As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbEmail As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbZipCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents cmbState As R_FrontEnd.R_RadDropDownList
    Friend WithEvents tbCountry As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbAddress As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbStatus As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbPropertyName As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbPropertyId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPropertyInternalId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPropertyURL As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel16 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel15 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbLanguage As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel17 As R_FrontEnd.R_RadLabel
    Friend WithEvents conBPM00100 As R_FrontEnd.R_Conductor
    Friend WithEvents bsBPM00100 As System.Windows.Forms.BindingSource
    Friend WithEvents bsGvBPM00100 As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbState As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbCity As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbLanguage As System.Windows.Forms.BindingSource
    Friend WithEvents tbCountryCd As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbStatusCd As R_FrontEnd.R_RadTextBox
    Friend WithEvents cmbCity As R_FrontEnd.R_RadDropDownList
    Friend WithEvents cbLinkToBimasaktiCore As R_FrontEnd.R_RadCheckBox
    Friend WithEvents btnUserAssignment As R_FrontEnd.R_PopUp
    Friend WithEvents btnReason As R_FrontEnd.R_PopUp
    Friend WithEvents btnApproval As R_FrontEnd.R_PopUp
    Friend WithEvents txtPropertyInternalURL As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel18 As R_FrontEnd.R_RadLabel

End Class
