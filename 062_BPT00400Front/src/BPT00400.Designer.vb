Partial Class BPT00400
    Inherits R_FrontEnd.R_FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GridViewDataColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDataColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDataColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDataColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDataColumn5 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDataColumn6 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDataColumn7 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDataColumn8 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDataColumn9 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.conForm = New R_FrontEnd.R_Conductor()
        Me.bsForm = New System.Windows.Forms.BindingSource()
        Me.conGridDetail = New R_FrontEnd.R_ConductorGrid()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider()
        Me.bsGridHeader = New System.Windows.Forms.BindingSource()
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource()
        Me.bsCmbUnit = New System.Windows.Forms.BindingSource()
        Me.bsCmbPropertyDetail = New System.Windows.Forms.BindingSource()
        Me.pv = New R_FrontEnd.R_RadPageView()
        Me.pvList = New Telerik.WinControls.UI.RadPageViewPage()
        Me.gvList = New R_FrontEnd.R_RadGridView()
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel()
        Me.pvDetail = New Telerik.WinControls.UI.RadPageViewPage()
        Me.btnRedraft = New R_FrontEnd.R_RadButton()
        Me.btnSubmit = New R_FrontEnd.R_RadButton()
        Me.txtFloor = New R_FrontEnd.R_RadTextBox()
        Me.R_RadLabel16 = New R_FrontEnd.R_RadLabel()
        Me.txtBuilding = New R_FrontEnd.R_RadTextBox()
        Me.R_RadLabel15 = New R_FrontEnd.R_RadLabel()
        Me.btnLookupUnit = New R_FrontEnd.R_LookUp()
        Me.txtUnit = New R_FrontEnd.R_RadTextBox()
        Me.dtpWorkSchTimeTo = New R_FrontEnd.R_RadTimePicker()
        Me.R_RadLabel14 = New R_FrontEnd.R_RadLabel()
        Me.dtpWorkSchTimeFrom = New R_FrontEnd.R_RadTimePicker()
        Me.dtpWorkSchDateFrom = New R_FrontEnd.R_RadDateTimePicker()
        Me.txtTermCondition = New R_FrontEnd.R_RadTextBox()
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel()
        Me.txtOvertimeDesc = New R_FrontEnd.R_RadTextBox()
        Me.R_RadLabel13 = New R_FrontEnd.R_RadLabel()
        Me.txtZone = New R_FrontEnd.R_RadTextBox()
        Me.R_RadLabel11 = New R_FrontEnd.R_RadLabel()
        Me.cmbOvertime = New R_FrontEnd.R_RadDropDownList()
        Me.bsCmbOvertime = New System.Windows.Forms.BindingSource()
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel()
        Me.btnLookupTenant = New R_FrontEnd.R_LookUp()
        Me.txtTenant = New R_FrontEnd.R_RadTextBox()
        Me.btnSave = New R_FrontEnd.R_Save()
        Me.btnReject = New R_FrontEnd.R_RadButton()
        Me.btnApprove = New R_FrontEnd.R_RadButton()
        Me.btnPrint = New R_FrontEnd.R_PopUp()
        Me.btnDelete = New R_FrontEnd.R_Delete()
        Me.btnEdit = New R_FrontEnd.R_Edit()
        Me.btnAdd = New R_FrontEnd.R_Add()
        Me.R_RadTextBox18 = New R_FrontEnd.R_RadTextBox()
        Me.R_RadTextBox19 = New R_FrontEnd.R_RadTextBox()
        Me.R_RadTextBox13 = New R_FrontEnd.R_RadTextBox()
        Me.R_RadTextBox14 = New R_FrontEnd.R_RadTextBox()
        Me.R_RadTextBox11 = New R_FrontEnd.R_RadTextBox()
        Me.R_RadTextBox10 = New R_FrontEnd.R_RadTextBox()
        Me.txtTransactionStatus = New R_FrontEnd.R_RadTextBox()
        Me.dtpReferenceDate = New R_FrontEnd.R_RadDateTimePicker()
        Me.cmbUnit = New R_FrontEnd.R_RadDropDownList()
        Me.txtReferenceNo = New R_FrontEnd.R_RadTextBox()
        Me.cmbPropertyDetail = New R_FrontEnd.R_RadDropDownList()
        Me.R_RadLabel29 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel28 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel27 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel24 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel23 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel22 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel21 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel20 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel18 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel12 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel10 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel()
        Me.R_RadTextBox1 = New R_FrontEnd.R_RadTextBox()
        Me.R_RadLabel17 = New R_FrontEnd.R_RadLabel()
        Me.txtRealizationStatus = New R_FrontEnd.R_RadTextBox()
        Me.lblRealizationStatus = New R_FrontEnd.R_RadLabel()
        CType(Me.conForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGridDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGridHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbPropertyDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pv.SuspendLayout()
        Me.pvList.SuspendLayout()
        CType(Me.gvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvList.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvDetail.SuspendLayout()
        CType(Me.btnRedraft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFloor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBuilding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpWorkSchTimeTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpWorkSchTimeFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpWorkSchDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTermCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOvertimeDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOvertime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbOvertime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupTenant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnApprove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpReferenceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReferenceNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPropertyDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRealizationStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRealizationStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'conForm
        Me.conForm.R_BindingSource = Me.bsForm
        Me.conForm.R_ConductorParent = Nothing
        Me.conForm.R_DisableDataNotFound = True
        Me.conForm.R_IsHeader = True
        Me.conForm.R_RadGroupBox = Nothing
        'bsForm
        Me.bsForm.DataSource = GetType(BPT00400Front.BPT00400ServiceRef.BPT00400DTO)
        'conGridDetail
        Me.conGridDetail.R_ConductorParent = Me.conForm
        Me.conGridDetail.R_RadGroupBox = Nothing
        'ErrorProvider
        Me.ErrorProvider.ContainerControl = Me
        'bsGridHeader
        Me.bsGridHeader.DataSource = GetType(BPT00400Front.BPT00400ServiceRef.BPT00400DTO)
        'bsCmbProperty
        Me.bsCmbProperty.DataSource = GetType(BPT00400Common.ComboBoxDTO)
        'bsCmbUnit
        Me.bsCmbUnit.DataSource = GetType(BPT00400Common.ComboBoxDTO)
        'bsCmbPropertyDetail
        Me.bsCmbPropertyDetail.DataSource = GetType(BPT00400Common.ComboBoxDTO)
        'pv
        Me.pv.Controls.Add(Me.pvList)
        Me.pv.Controls.Add(Me.pvDetail)
        Me.pv.DefaultPage = Me.pvList
        Me.pv.Location = New System.Drawing.Point(12, 12)
        Me.pv.Name = "pv"
        Me.pv.R_ConductorGridSource = Nothing
        Me.pv.R_ConductorSource = Nothing
        Me.pv.SelectedPage = Me.pvDetail
        Me.pv.Size = New System.Drawing.Size(1253, 551)
        Me.pv.TabIndex = 3
        Me.pv.Text = "R_RadPageView1"
        'pvList
        Me.pvList.Controls.Add(Me.gvList)
        Me.pvList.Controls.Add(Me.cmbProperty)
        Me.pvList.Controls.Add(Me.R_RadLabel1)
        Me.pvList.ItemSize = New System.Drawing.SizeF(124.0!, 28.0!)
        Me.pvList.Location = New System.Drawing.Point(10, 37)
        Me.pvList.Name = "pvList"
        Me.pvList.Size = New System.Drawing.Size(1232, 503)
        Me.pvList.Text = "_OvertimeRequestList"
        'gvList
        Me.gvList.EnableFastScrolling = True
        Me.gvList.Location = New System.Drawing.Point(3, 52)
        Me.gvList.MasterTemplate.AllowAddNewRow = False
        Me.gvList.MasterTemplate.AllowDeleteRow = False
        Me.gvList.MasterTemplate.AllowEditRow = False
        Me.gvList.MasterTemplate.AutoGenerateColumns = False
        Me.gvList.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDataColumn1.FieldName = "_CREFERENCE_DATE"
        GridViewDataColumn1.HeaderText = "_CREFERENCE_DATE"
        GridViewDataColumn1.Name = "_CREFERENCE_DATE"
        GridViewDataColumn1.R_ResourceId = "_CREFERENCE_DATE"
        GridViewDataColumn1.R_UDT = Nothing
        GridViewDataColumn1.Width = 96
        GridViewDataColumn2.FieldName = "_CREFERENCE_NO"
        GridViewDataColumn2.HeaderText = "_CREFERENCE_NO"
        GridViewDataColumn2.IsAutoGenerated = True
        GridViewDataColumn2.Name = "_CREFERENCE_NO"
        GridViewDataColumn2.R_ResourceId = "_CREFERENCE_NO"
        GridViewDataColumn2.R_UDT = Nothing
        GridViewDataColumn2.Width = 146
        GridViewDataColumn3.FieldName = "_CUNIT_TYPE"
        GridViewDataColumn3.HeaderText = "_CUNIT_TYPE"
        GridViewDataColumn3.IsAutoGenerated = True
        GridViewDataColumn3.Name = "_CUNIT_TYPE"
        GridViewDataColumn3.R_ResourceId = "_CUNIT_TYPE"
        GridViewDataColumn3.R_UDT = Nothing
        GridViewDataColumn3.Width = 146
        GridViewDataColumn4.FieldName = "_CTENANT_NAME"
        GridViewDataColumn4.HeaderText = "_CTENANT_NAME"
        GridViewDataColumn4.IsAutoGenerated = True
        GridViewDataColumn4.Name = "_CTENANT_NAME"
        GridViewDataColumn4.R_ResourceId = "_CTENANT_NAME"
        GridViewDataColumn4.R_UDT = Nothing
        GridViewDataColumn4.Width = 146
        GridViewDataColumn5.FieldName = "_CPIC_NAME"
        GridViewDataColumn5.HeaderText = "_CPIC_NAME"
        GridViewDataColumn5.IsAutoGenerated = True
        GridViewDataColumn5.Name = "_CPIC_NAME"
        GridViewDataColumn5.R_ResourceId = "_CPIC_NAME"
        GridViewDataColumn5.R_UDT = Nothing
        GridViewDataColumn5.Width = 146
        GridViewDataColumn6.FieldName = "_CPHONE_NO"
        GridViewDataColumn6.HeaderText = "_CPHONE_NO"
        GridViewDataColumn6.IsAutoGenerated = True
        GridViewDataColumn6.Name = "_CPHONE_NO"
        GridViewDataColumn6.R_ResourceId = "_CPHONE_NO"
        GridViewDataColumn6.R_UDT = Nothing
        GridViewDataColumn6.Width = 146
        GridViewDataColumn7.FieldName = "_CWORK_SCH_DATE_FROM"
        GridViewDataColumn7.HeaderText = "_CWORK_SCH_DATE_FROM"
        GridViewDataColumn7.IsAutoGenerated = True
        GridViewDataColumn7.Name = "_CWORK_SCH_DATE_FROM"
        GridViewDataColumn7.R_ResourceId = "_CWORK_SCH_DATE_FROM"
        GridViewDataColumn7.R_UDT = Nothing
        GridViewDataColumn7.Width = 146
        GridViewDataColumn8.FieldName = "_CWORK_SCH_DATE_TO"
        GridViewDataColumn8.HeaderText = "_CWORK_SCH_DATE_TO"
        GridViewDataColumn8.IsAutoGenerated = True
        GridViewDataColumn8.Name = "_CWORK_SCH_DATE_TO"
        GridViewDataColumn8.R_ResourceId = "_CWORK_SCH_DATE_TO"
        GridViewDataColumn8.R_UDT = Nothing
        GridViewDataColumn8.Width = 146
        GridViewDataColumn9.FieldName = "_CTRANSACTION_STATUS_NAME"
        GridViewDataColumn9.HeaderText = "_CTRANSACTION_STATUS_NAME"
        GridViewDataColumn9.IsAutoGenerated = True
        GridViewDataColumn9.Name = "_CTRANSACTION_STATUS_NAME"
        GridViewDataColumn9.R_ResourceId = "_CTRANSACTION_STATUS_NAME"
        GridViewDataColumn9.R_UDT = Nothing
        GridViewDataColumn9.Width = 96
        Me.gvList.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDataColumn1, GridViewDataColumn2, GridViewDataColumn3, GridViewDataColumn4, GridViewDataColumn5, GridViewDataColumn6, GridViewDataColumn7, GridViewDataColumn8, GridViewDataColumn9})
        Me.gvList.MasterTemplate.DataSource = Me.bsGridHeader
        Me.gvList.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvList.MasterTemplate.EnableFiltering = True
        Me.gvList.MasterTemplate.EnableGrouping = False
        Me.gvList.MasterTemplate.ShowFilteringRow = False
        Me.gvList.MasterTemplate.ShowGroupedColumns = True
        Me.gvList.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvList.Name = "gvList"
        Me.gvList.R_ConductorGridSource = Nothing
        Me.gvList.R_ConductorSource = Me.conForm
        Me.gvList.R_DataAdded = False
        Me.gvList.R_GridType = R_FrontEnd.R_eGridType.Transaction
        Me.gvList.R_NewRowText = Nothing
        Me.gvList.ShowHeaderCellButtons = True
        Me.gvList.Size = New System.Drawing.Size(1226, 448)
        Me.gvList.TabIndex = 4
        Me.gvList.Text = "R_RadGridView1"
        'cmbProperty
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CDESC"
        Me.cmbProperty.Location = New System.Drawing.Point(500, 14)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Nothing
        Me.cmbProperty.Size = New System.Drawing.Size(335, 20)
        Me.cmbProperty.TabIndex = 3
        Me.cmbProperty.ValueMember = "CCODE"
        'R_RadLabel1
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(394, 14)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel1.R_ResourceId = "_Property"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 2
        Me.R_RadLabel1.Text = "_Property"
        'pvDetail
        Me.pvDetail.Controls.Add(Me.txtRealizationStatus)
        Me.pvDetail.Controls.Add(Me.lblRealizationStatus)
        Me.pvDetail.Controls.Add(Me.R_RadTextBox1)
        Me.pvDetail.Controls.Add(Me.R_RadLabel17)
        Me.pvDetail.Controls.Add(Me.btnRedraft)
        Me.pvDetail.Controls.Add(Me.btnSubmit)
        Me.pvDetail.Controls.Add(Me.txtFloor)
        Me.pvDetail.Controls.Add(Me.R_RadLabel16)
        Me.pvDetail.Controls.Add(Me.txtBuilding)
        Me.pvDetail.Controls.Add(Me.R_RadLabel15)
        Me.pvDetail.Controls.Add(Me.btnLookupUnit)
        Me.pvDetail.Controls.Add(Me.txtUnit)
        Me.pvDetail.Controls.Add(Me.dtpWorkSchTimeTo)
        Me.pvDetail.Controls.Add(Me.R_RadLabel14)
        Me.pvDetail.Controls.Add(Me.dtpWorkSchTimeFrom)
        Me.pvDetail.Controls.Add(Me.dtpWorkSchDateFrom)
        Me.pvDetail.Controls.Add(Me.txtTermCondition)
        Me.pvDetail.Controls.Add(Me.R_RadLabel8)
        Me.pvDetail.Controls.Add(Me.R_RadLabel7)
        Me.pvDetail.Controls.Add(Me.R_RadLabel6)
        Me.pvDetail.Controls.Add(Me.txtOvertimeDesc)
        Me.pvDetail.Controls.Add(Me.R_RadLabel13)
        Me.pvDetail.Controls.Add(Me.txtZone)
        Me.pvDetail.Controls.Add(Me.R_RadLabel11)
        Me.pvDetail.Controls.Add(Me.cmbOvertime)
        Me.pvDetail.Controls.Add(Me.R_Cancel1)
        Me.pvDetail.Controls.Add(Me.btnLookupTenant)
        Me.pvDetail.Controls.Add(Me.txtTenant)
        Me.pvDetail.Controls.Add(Me.btnSave)
        Me.pvDetail.Controls.Add(Me.btnReject)
        Me.pvDetail.Controls.Add(Me.btnApprove)
        Me.pvDetail.Controls.Add(Me.btnPrint)
        Me.pvDetail.Controls.Add(Me.btnDelete)
        Me.pvDetail.Controls.Add(Me.btnEdit)
        Me.pvDetail.Controls.Add(Me.btnAdd)
        Me.pvDetail.Controls.Add(Me.R_RadTextBox18)
        Me.pvDetail.Controls.Add(Me.R_RadTextBox19)
        Me.pvDetail.Controls.Add(Me.R_RadTextBox13)
        Me.pvDetail.Controls.Add(Me.R_RadTextBox14)
        Me.pvDetail.Controls.Add(Me.R_RadTextBox11)
        Me.pvDetail.Controls.Add(Me.R_RadTextBox10)
        Me.pvDetail.Controls.Add(Me.txtTransactionStatus)
        Me.pvDetail.Controls.Add(Me.dtpReferenceDate)
        Me.pvDetail.Controls.Add(Me.cmbUnit)
        Me.pvDetail.Controls.Add(Me.txtReferenceNo)
        Me.pvDetail.Controls.Add(Me.cmbPropertyDetail)
        Me.pvDetail.Controls.Add(Me.R_RadLabel29)
        Me.pvDetail.Controls.Add(Me.R_RadLabel28)
        Me.pvDetail.Controls.Add(Me.R_RadLabel27)
        Me.pvDetail.Controls.Add(Me.R_RadLabel24)
        Me.pvDetail.Controls.Add(Me.R_RadLabel23)
        Me.pvDetail.Controls.Add(Me.R_RadLabel22)
        Me.pvDetail.Controls.Add(Me.R_RadLabel21)
        Me.pvDetail.Controls.Add(Me.R_RadLabel20)
        Me.pvDetail.Controls.Add(Me.R_RadLabel18)
        Me.pvDetail.Controls.Add(Me.R_RadLabel12)
        Me.pvDetail.Controls.Add(Me.R_RadLabel10)
        Me.pvDetail.Controls.Add(Me.R_RadLabel9)
        Me.pvDetail.Controls.Add(Me.R_RadLabel5)
        Me.pvDetail.Controls.Add(Me.R_RadLabel4)
        Me.pvDetail.Controls.Add(Me.R_RadLabel3)
        Me.pvDetail.Controls.Add(Me.R_RadLabel2)
        Me.pvDetail.ItemSize = New System.Drawing.SizeF(132.0!, 28.0!)
        Me.pvDetail.Location = New System.Drawing.Point(10, 37)
        Me.pvDetail.Name = "pvDetail"
        Me.pvDetail.Size = New System.Drawing.Size(1232, 503)
        Me.pvDetail.Text = "_OvertimeRequesDetail"
        'btnRedraft
        Me.btnRedraft.Location = New System.Drawing.Point(762, 474)
        Me.btnRedraft.Name = "btnRedraft"
        Me.btnRedraft.R_ConductorGridSource = Nothing
        Me.btnRedraft.R_ConductorSource = Me.conForm
        Me.btnRedraft.R_DescriptionId = Nothing
        Me.btnRedraft.R_ResourceId = "_btnRedraft"
        Me.btnRedraft.Size = New System.Drawing.Size(90, 24)
        Me.btnRedraft.TabIndex = 83
        Me.btnRedraft.Text = "_Redraft"
        'btnSubmit
        Me.btnSubmit.Location = New System.Drawing.Point(666, 474)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.R_ConductorGridSource = Nothing
        Me.btnSubmit.R_ConductorSource = Me.conForm
        Me.btnSubmit.R_DescriptionId = Nothing
        Me.btnSubmit.R_ResourceId = "_btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(90, 24)
        Me.btnSubmit.TabIndex = 82
        Me.btnSubmit.Text = "_Submit"
        'txtFloor
        Me.txtFloor.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CFLOOR_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFloor.Enabled = False
        Me.txtFloor.Location = New System.Drawing.Point(163, 87)
        Me.txtFloor.MaxLength = 20
        Me.txtFloor.Name = "txtFloor"
        Me.txtFloor.R_ConductorGridSource = Nothing
        Me.txtFloor.R_ConductorSource = Me.conForm
        Me.txtFloor.R_UDT = Nothing
        Me.txtFloor.Size = New System.Drawing.Size(238, 20)
        Me.txtFloor.TabIndex = 81
        'R_RadLabel16
        Me.R_RadLabel16.AutoSize = False
        Me.R_RadLabel16.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel16.Location = New System.Drawing.Point(18, 89)
        Me.R_RadLabel16.Name = "R_RadLabel16"
        Me.R_RadLabel16.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel16.R_ResourceId = "_lblFloor"
        Me.R_RadLabel16.Size = New System.Drawing.Size(139, 18)
        Me.R_RadLabel16.TabIndex = 80
        Me.R_RadLabel16.Text = "_lblFloor"
        'txtBuilding
        Me.txtBuilding.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CBUILDING_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtBuilding.Enabled = False
        Me.txtBuilding.Location = New System.Drawing.Point(163, 68)
        Me.txtBuilding.MaxLength = 20
        Me.txtBuilding.Name = "txtBuilding"
        Me.txtBuilding.R_ConductorGridSource = Nothing
        Me.txtBuilding.R_ConductorSource = Me.conForm
        Me.txtBuilding.R_UDT = Nothing
        Me.txtBuilding.Size = New System.Drawing.Size(238, 20)
        Me.txtBuilding.TabIndex = 79
        'R_RadLabel15
        Me.R_RadLabel15.AutoSize = False
        Me.R_RadLabel15.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel15.Location = New System.Drawing.Point(18, 70)
        Me.R_RadLabel15.Name = "R_RadLabel15"
        Me.R_RadLabel15.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel15.R_ResourceId = "_lblBuilding"
        Me.R_RadLabel15.Size = New System.Drawing.Size(139, 18)
        Me.R_RadLabel15.TabIndex = 78
        Me.R_RadLabel15.Text = "_lblBuilding"
        'btnLookupUnit
        Me.btnLookupUnit.Location = New System.Drawing.Point(340, 49)
        Me.btnLookupUnit.Name = "btnLookupUnit"
        Me.btnLookupUnit.R_ConductorGridSource = Nothing
        Me.btnLookupUnit.R_ConductorSource = Me.conForm
        Me.btnLookupUnit.R_DescriptionId = Nothing
        Me.btnLookupUnit.R_EnableADD = True
        Me.btnLookupUnit.R_EnableEDIT = True
        Me.btnLookupUnit.R_Field_Description = ""
        Me.btnLookupUnit.R_Field_Value = ""
        Me.btnLookupUnit.R_ResourceId = Nothing
        Me.btnLookupUnit.R_TextBox_Description = Nothing
        Me.btnLookupUnit.R_TextBox_Value = Nothing
        Me.btnLookupUnit.R_Title = Nothing
        Me.btnLookupUnit.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupUnit.TabIndex = 77
        Me.btnLookupUnit.Text = "..."
        'txtUnit
        Me.txtUnit.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CUNIT_TYPE_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtUnit.Location = New System.Drawing.Point(163, 49)
        Me.txtUnit.MaxLength = 20
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.R_ConductorGridSource = Nothing
        Me.txtUnit.R_ConductorSource = Me.conForm
        Me.txtUnit.R_EnableADD = True
        Me.txtUnit.R_EnableEDIT = True
        Me.txtUnit.R_UDT = Nothing
        Me.txtUnit.Size = New System.Drawing.Size(178, 20)
        Me.txtUnit.TabIndex = 76
        'dtpWorkSchTimeTo
        Me.dtpWorkSchTimeTo.Culture = New System.Globalization.CultureInfo("en-US")
        Me.dtpWorkSchTimeTo.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsForm, "_CWORK_SCH_TIME_TO", True))
        Me.dtpWorkSchTimeTo.Location = New System.Drawing.Point(304, 421)
        Me.dtpWorkSchTimeTo.MaxValue = New Date(9999, 12, 31, 23, 59, 59, 0)
        Me.dtpWorkSchTimeTo.MinValue = New Date(CType(0, Long))
        Me.dtpWorkSchTimeTo.Name = "dtpWorkSchTimeTo"
        Me.dtpWorkSchTimeTo.NullText = "No time selected"
        Me.dtpWorkSchTimeTo.R_ConductorGridSource = Nothing
        Me.dtpWorkSchTimeTo.R_ConductorSource = Me.conForm
        Me.dtpWorkSchTimeTo.R_EnableADD = True
        Me.dtpWorkSchTimeTo.R_EnableEDIT = True
        Me.dtpWorkSchTimeTo.Size = New System.Drawing.Size(100, 20)
        Me.dtpWorkSchTimeTo.TabIndex = 75
        Me.dtpWorkSchTimeTo.TabStop = False
        Me.dtpWorkSchTimeTo.Text = "R_RadTimePicker1"
        Me.dtpWorkSchTimeTo.Value = New Date(2022, 4, 5, 7, 32, 3, 635)
        'R_RadLabel14
        Me.R_RadLabel14.AutoSize = False
        Me.R_RadLabel14.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel14.Location = New System.Drawing.Point(269, 423)
        Me.R_RadLabel14.Name = "R_RadLabel14"
        Me.R_RadLabel14.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel14.R_ResourceId = "_To"
        Me.R_RadLabel14.Size = New System.Drawing.Size(29, 18)
        Me.R_RadLabel14.TabIndex = 74
        Me.R_RadLabel14.Text = "_To"
        'dtpWorkSchTimeFrom
        Me.dtpWorkSchTimeFrom.Culture = New System.Globalization.CultureInfo("en-US")
        Me.dtpWorkSchTimeFrom.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsForm, "_CWORK_SCH_TIME_FROM", True))
        Me.dtpWorkSchTimeFrom.Location = New System.Drawing.Point(163, 421)
        Me.dtpWorkSchTimeFrom.MaxValue = New Date(9999, 12, 31, 23, 59, 59, 0)
        Me.dtpWorkSchTimeFrom.MinValue = New Date(CType(0, Long))
        Me.dtpWorkSchTimeFrom.Name = "dtpWorkSchTimeFrom"
        Me.dtpWorkSchTimeFrom.NullText = "No time selected"
        Me.dtpWorkSchTimeFrom.R_ConductorGridSource = Nothing
        Me.dtpWorkSchTimeFrom.R_ConductorSource = Me.conForm
        Me.dtpWorkSchTimeFrom.R_EnableADD = True
        Me.dtpWorkSchTimeFrom.R_EnableEDIT = True
        Me.dtpWorkSchTimeFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtpWorkSchTimeFrom.TabIndex = 41
        Me.dtpWorkSchTimeFrom.TabStop = False
        Me.dtpWorkSchTimeFrom.Text = "R_RadTimePicker1"
        Me.dtpWorkSchTimeFrom.Value = New Date(2022, 4, 5, 7, 32, 3, 635)
        'dtpWorkSchDateFrom
        Me.dtpWorkSchDateFrom.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsForm, "_DWORK_SCH_DATE_FROM", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dtpWorkSchDateFrom.Location = New System.Drawing.Point(163, 402)
        Me.dtpWorkSchDateFrom.Name = "dtpWorkSchDateFrom"
        Me.dtpWorkSchDateFrom.NullText = "No Date Selected"
        Me.dtpWorkSchDateFrom.R_ConductorGridSource = Nothing
        Me.dtpWorkSchDateFrom.R_ConductorSource = Me.conForm
        Me.dtpWorkSchDateFrom.R_EnableADD = True
        Me.dtpWorkSchDateFrom.R_EnableEDIT = True
        Me.dtpWorkSchDateFrom.Size = New System.Drawing.Size(164, 20)
        Me.dtpWorkSchDateFrom.TabIndex = 39
        Me.dtpWorkSchDateFrom.TabStop = False
        Me.dtpWorkSchDateFrom.Value = New Date(Nothing)
        'txtTermCondition
        Me.txtTermCondition.AcceptsReturn = True
        Me.txtTermCondition.AutoSize = False
        Me.txtTermCondition.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CTERMCONDITION", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTermCondition.Location = New System.Drawing.Point(163, 289)
        Me.txtTermCondition.Multiline = True
        Me.txtTermCondition.Name = "txtTermCondition"
        Me.txtTermCondition.R_ConductorGridSource = Nothing
        Me.txtTermCondition.R_ConductorSource = Me.conForm
        Me.txtTermCondition.R_EnableADD = True
        Me.txtTermCondition.R_EnableEDIT = True
        Me.txtTermCondition.R_UDT = Nothing
        Me.txtTermCondition.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTermCondition.Size = New System.Drawing.Size(922, 107)
        Me.txtTermCondition.TabIndex = 38
        'R_RadLabel8
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(18, 423)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel8.R_ResourceId = "_lblScheduleTime"
        Me.R_RadLabel8.Size = New System.Drawing.Size(110, 18)
        Me.R_RadLabel8.TabIndex = 6
        Me.R_RadLabel8.Text = "_lblScheduleTime"
        'R_RadLabel7
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(18, 404)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel7.R_ResourceId = "_lblScheduleDate"
        Me.R_RadLabel7.Size = New System.Drawing.Size(129, 18)
        Me.R_RadLabel7.TabIndex = 5
        Me.R_RadLabel7.Text = "_lblScheduleDate"
        'R_RadLabel6
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(18, 295)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel6.R_ResourceId = "_lblTermCondition"
        Me.R_RadLabel6.Size = New System.Drawing.Size(139, 18)
        Me.R_RadLabel6.TabIndex = 4
        Me.R_RadLabel6.Text = "_lblTermCondition"
        'txtOvertimeDesc
        Me.txtOvertimeDesc.AcceptsReturn = True
        Me.txtOvertimeDesc.AutoSize = False
        Me.txtOvertimeDesc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_COVT_DESC", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtOvertimeDesc.Location = New System.Drawing.Point(163, 160)
        Me.txtOvertimeDesc.Multiline = True
        Me.txtOvertimeDesc.Name = "txtOvertimeDesc"
        Me.txtOvertimeDesc.R_ConductorGridSource = Nothing
        Me.txtOvertimeDesc.R_ConductorSource = Me.conForm
        Me.txtOvertimeDesc.R_EnableADD = True
        Me.txtOvertimeDesc.R_EnableEDIT = True
        Me.txtOvertimeDesc.R_UDT = Nothing
        Me.txtOvertimeDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOvertimeDesc.Size = New System.Drawing.Size(922, 123)
        Me.txtOvertimeDesc.TabIndex = 73
        'R_RadLabel13
        Me.R_RadLabel13.AutoSize = False
        Me.R_RadLabel13.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel13.Location = New System.Drawing.Point(18, 160)
        Me.R_RadLabel13.Name = "R_RadLabel13"
        Me.R_RadLabel13.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel13.R_ResourceId = "_lblOvertimeDescription"
        Me.R_RadLabel13.Size = New System.Drawing.Size(139, 18)
        Me.R_RadLabel13.TabIndex = 72
        Me.R_RadLabel13.Text = "_lblOvertimeDescription"
        'txtZone
        Me.txtZone.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_COVT_ZONE", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtZone.Enabled = False
        Me.txtZone.Location = New System.Drawing.Point(163, 135)
        Me.txtZone.MaxLength = 100
        Me.txtZone.Name = "txtZone"
        Me.txtZone.R_ConductorGridSource = Nothing
        Me.txtZone.R_ConductorSource = Me.conForm
        Me.txtZone.R_EnableADD = True
        Me.txtZone.R_EnableEDIT = True
        Me.txtZone.R_UDT = Nothing
        Me.txtZone.Size = New System.Drawing.Size(280, 20)
        Me.txtZone.TabIndex = 71
        'R_RadLabel11
        Me.R_RadLabel11.AutoSize = False
        Me.R_RadLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel11.Location = New System.Drawing.Point(18, 137)
        Me.R_RadLabel11.Name = "R_RadLabel11"
        Me.R_RadLabel11.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel11.R_ResourceId = "_lblZone"
        Me.R_RadLabel11.Size = New System.Drawing.Size(127, 18)
        Me.R_RadLabel11.TabIndex = 70
        Me.R_RadLabel11.Text = "_lblZone"
        'cmbOvertime
        Me.cmbOvertime.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsForm, "_COVT_FOR", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbOvertime.DataSource = Me.bsCmbOvertime
        Me.cmbOvertime.DisplayMember = "CDESC"
        Me.cmbOvertime.Location = New System.Drawing.Point(805, 47)
        Me.cmbOvertime.Name = "cmbOvertime"
        Me.cmbOvertime.R_ConductorGridSource = Nothing
        Me.cmbOvertime.R_ConductorSource = Me.conForm
        Me.cmbOvertime.R_EnableADD = True
        Me.cmbOvertime.R_EnableEDIT = True
        Me.cmbOvertime.Size = New System.Drawing.Size(164, 20)
        Me.cmbOvertime.TabIndex = 69
        Me.cmbOvertime.ValueMember = "CCODE"
        'bsCmbOvertime
        Me.bsCmbOvertime.DataSource = GetType(BPT00400Common.ComboBoxDTO)
        'R_Cancel1
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(995, 474)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.conForm
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(90, 24)
        Me.R_Cancel1.TabIndex = 68
        Me.R_Cancel1.Text = "R_Cancel1"
        'btnLookupTenant
        Me.btnLookupTenant.Location = New System.Drawing.Point(359, 106)
        Me.btnLookupTenant.Name = "btnLookupTenant"
        Me.btnLookupTenant.R_ConductorGridSource = Nothing
        Me.btnLookupTenant.R_ConductorSource = Me.conForm
        Me.btnLookupTenant.R_DescriptionId = Nothing
        Me.btnLookupTenant.R_EnableADD = True
        Me.btnLookupTenant.R_EnableEDIT = True
        Me.btnLookupTenant.R_Field_Description = ""
        Me.btnLookupTenant.R_Field_Value = ""
        Me.btnLookupTenant.R_ResourceId = Nothing
        Me.btnLookupTenant.R_TextBox_Description = Nothing
        Me.btnLookupTenant.R_TextBox_Value = Nothing
        Me.btnLookupTenant.R_Title = Nothing
        Me.btnLookupTenant.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupTenant.TabIndex = 67
        Me.btnLookupTenant.Text = "..."
        'txtTenant
        Me.txtTenant.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CTENANT_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTenant.Location = New System.Drawing.Point(163, 106)
        Me.txtTenant.MaxLength = 20
        Me.txtTenant.Name = "txtTenant"
        Me.txtTenant.R_ConductorGridSource = Nothing
        Me.txtTenant.R_ConductorSource = Me.conForm
        Me.txtTenant.R_EnableADD = True
        Me.txtTenant.R_EnableEDIT = True
        Me.txtTenant.R_UDT = Nothing
        Me.txtTenant.Size = New System.Drawing.Size(197, 20)
        Me.txtTenant.TabIndex = 66
        'btnSave
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(899, 474)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.R_ConductorSource = Me.conForm
        Me.btnSave.R_ResourceId = Nothing
        Me.btnSave.Size = New System.Drawing.Size(90, 24)
        Me.btnSave.TabIndex = 64
        Me.btnSave.Text = "R_Save1"
        'btnReject
        Me.btnReject.Location = New System.Drawing.Point(570, 474)
        Me.btnReject.Name = "btnReject"
        Me.btnReject.R_ConductorGridSource = Nothing
        Me.btnReject.R_ConductorSource = Me.conForm
        Me.btnReject.R_DescriptionId = Nothing
        Me.btnReject.R_ResourceId = "_btnReject"
        Me.btnReject.Size = New System.Drawing.Size(90, 24)
        Me.btnReject.TabIndex = 63
        Me.btnReject.Text = "_Reject"
        'btnApprove
        Me.btnApprove.Location = New System.Drawing.Point(474, 474)
        Me.btnApprove.Name = "btnApprove"
        Me.btnApprove.R_ConductorGridSource = Nothing
        Me.btnApprove.R_ConductorSource = Me.conForm
        Me.btnApprove.R_DescriptionId = Nothing
        Me.btnApprove.R_ResourceId = "_btnApprove"
        Me.btnApprove.Size = New System.Drawing.Size(90, 24)
        Me.btnApprove.TabIndex = 62
        Me.btnApprove.Text = "_Approve"
        'btnPrint
        Me.btnPrint.Enabled = False
        Me.btnPrint.Location = New System.Drawing.Point(340, 474)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.R_ConductorGridSource = Nothing
        Me.btnPrint.R_ConductorSource = Nothing
        Me.btnPrint.R_DescriptionId = Nothing
        Me.btnPrint.R_ResourceId = "_btnPrint"
        Me.btnPrint.R_Title = Nothing
        Me.btnPrint.Size = New System.Drawing.Size(90, 24)
        Me.btnPrint.TabIndex = 61
        Me.btnPrint.Text = "_Print"
        Me.btnPrint.Visible = False
        'btnDelete
        Me.btnDelete.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(210, 474)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.R_ConductorSource = Me.conForm
        Me.btnDelete.R_ResourceId = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(90, 24)
        Me.btnDelete.TabIndex = 60
        Me.btnDelete.Text = "R_Delete1"
        'btnEdit
        Me.btnEdit.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.Location = New System.Drawing.Point(114, 474)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.R_ConductorSource = Me.conForm
        Me.btnEdit.R_ResourceId = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(90, 24)
        Me.btnEdit.TabIndex = 59
        Me.btnEdit.Text = "R_Edit1"
        'btnAdd
        Me.btnAdd.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(18, 474)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.R_ConductorSource = Me.conForm
        Me.btnAdd.R_ResourceId = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(90, 24)
        Me.btnAdd.TabIndex = 58
        Me.btnAdd.Text = "R_Add1"
        'R_RadTextBox18
        Me.R_RadTextBox18.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CACKNOWLEDGED_BY_DATE_DISPLAY", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox18.Enabled = False
        Me.R_RadTextBox18.Location = New System.Drawing.Point(883, 429)
        Me.R_RadTextBox18.Name = "R_RadTextBox18"
        Me.R_RadTextBox18.R_ConductorGridSource = Nothing
        Me.R_RadTextBox18.R_ConductorSource = Me.conForm
        Me.R_RadTextBox18.R_UDT = Nothing
        Me.R_RadTextBox18.Size = New System.Drawing.Size(202, 20)
        Me.R_RadTextBox18.TabIndex = 55
        Me.R_RadTextBox18.Visible = False
        'R_RadTextBox19
        Me.R_RadTextBox19.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CACKNOWLEDGED_BY_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox19.Enabled = False
        Me.R_RadTextBox19.Location = New System.Drawing.Point(883, 410)
        Me.R_RadTextBox19.Name = "R_RadTextBox19"
        Me.R_RadTextBox19.R_ConductorGridSource = Nothing
        Me.R_RadTextBox19.R_ConductorSource = Me.conForm
        Me.R_RadTextBox19.R_UDT = Nothing
        Me.R_RadTextBox19.Size = New System.Drawing.Size(202, 20)
        Me.R_RadTextBox19.TabIndex = 54
        Me.R_RadTextBox19.Visible = False
        'R_RadTextBox13
        Me.R_RadTextBox13.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CAPPROVED_BY_DATE_DISPLAY", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox13.Enabled = False
        Me.R_RadTextBox13.Location = New System.Drawing.Point(512, 429)
        Me.R_RadTextBox13.Name = "R_RadTextBox13"
        Me.R_RadTextBox13.R_ConductorGridSource = Nothing
        Me.R_RadTextBox13.R_ConductorSource = Me.conForm
        Me.R_RadTextBox13.R_UDT = Nothing
        Me.R_RadTextBox13.Size = New System.Drawing.Size(202, 20)
        Me.R_RadTextBox13.TabIndex = 51
        Me.R_RadTextBox13.Visible = False
        'R_RadTextBox14
        Me.R_RadTextBox14.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CAPPROVED_BY_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox14.Enabled = False
        Me.R_RadTextBox14.Location = New System.Drawing.Point(512, 410)
        Me.R_RadTextBox14.Name = "R_RadTextBox14"
        Me.R_RadTextBox14.R_ConductorGridSource = Nothing
        Me.R_RadTextBox14.R_ConductorSource = Me.conForm
        Me.R_RadTextBox14.R_UDT = Nothing
        Me.R_RadTextBox14.Size = New System.Drawing.Size(202, 20)
        Me.R_RadTextBox14.TabIndex = 50
        Me.R_RadTextBox14.Visible = False
        'R_RadTextBox11
        Me.R_RadTextBox11.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CSUBMITTED_DATE_DISPLAY", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox11.Enabled = False
        Me.R_RadTextBox11.Location = New System.Drawing.Point(139, 430)
        Me.R_RadTextBox11.Name = "R_RadTextBox11"
        Me.R_RadTextBox11.R_ConductorGridSource = Nothing
        Me.R_RadTextBox11.R_ConductorSource = Me.conForm
        Me.R_RadTextBox11.R_UDT = Nothing
        Me.R_RadTextBox11.Size = New System.Drawing.Size(202, 20)
        Me.R_RadTextBox11.TabIndex = 49
        Me.R_RadTextBox11.Visible = False
        'R_RadTextBox10
        Me.R_RadTextBox10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CSUBMITTED_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox10.Enabled = False
        Me.R_RadTextBox10.Location = New System.Drawing.Point(139, 411)
        Me.R_RadTextBox10.Name = "R_RadTextBox10"
        Me.R_RadTextBox10.R_ConductorGridSource = Nothing
        Me.R_RadTextBox10.R_ConductorSource = Me.conForm
        Me.R_RadTextBox10.R_UDT = Nothing
        Me.R_RadTextBox10.Size = New System.Drawing.Size(202, 20)
        Me.R_RadTextBox10.TabIndex = 48
        Me.R_RadTextBox10.Visible = False
        'txtTransactionStatus
        Me.txtTransactionStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CTRANSACTION_STATUS_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtTransactionStatus.Enabled = False
        Me.txtTransactionStatus.Location = New System.Drawing.Point(805, 66)
        Me.txtTransactionStatus.Name = "txtTransactionStatus"
        Me.txtTransactionStatus.R_ConductorGridSource = Nothing
        Me.txtTransactionStatus.R_ConductorSource = Me.conForm
        Me.txtTransactionStatus.R_EnableADD = True
        Me.txtTransactionStatus.R_EnableEDIT = True
        Me.txtTransactionStatus.R_UDT = Nothing
        Me.txtTransactionStatus.Size = New System.Drawing.Size(280, 20)
        Me.txtTransactionStatus.TabIndex = 37
        'dtpReferenceDate
        Me.dtpReferenceDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsForm, "_DREFERENCE_DATE", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.dtpReferenceDate.Location = New System.Drawing.Point(805, 28)
        Me.dtpReferenceDate.Name = "dtpReferenceDate"
        Me.dtpReferenceDate.NullText = "No Date Selected"
        Me.dtpReferenceDate.R_ConductorGridSource = Nothing
        Me.dtpReferenceDate.R_ConductorSource = Me.conForm
        Me.dtpReferenceDate.R_EnableADD = True
        Me.dtpReferenceDate.Size = New System.Drawing.Size(164, 20)
        Me.dtpReferenceDate.TabIndex = 34
        Me.dtpReferenceDate.TabStop = False
        Me.dtpReferenceDate.Value = New Date(Nothing)
        'cmbUnit
        Me.cmbUnit.DataSource = Me.bsCmbUnit
        Me.cmbUnit.DisplayMember = "CCODE"
        Me.cmbUnit.Location = New System.Drawing.Point(418, 50)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.R_ConductorGridSource = Nothing
        Me.cmbUnit.R_ConductorSource = Me.conForm
        Me.cmbUnit.Size = New System.Drawing.Size(149, 20)
        Me.cmbUnit.TabIndex = 33
        Me.cmbUnit.ValueMember = "CCODE"
        Me.cmbUnit.Visible = False
        'txtReferenceNo
        Me.txtReferenceNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CREFERENCE_NO", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtReferenceNo.Location = New System.Drawing.Point(163, 30)
        Me.txtReferenceNo.MaxLength = 20
        Me.txtReferenceNo.Name = "txtReferenceNo"
        Me.txtReferenceNo.R_ConductorGridSource = Nothing
        Me.txtReferenceNo.R_ConductorSource = Me.conForm
        Me.txtReferenceNo.R_EnableADD = True
        Me.txtReferenceNo.R_UDT = Nothing
        Me.txtReferenceNo.Size = New System.Drawing.Size(238, 20)
        Me.txtReferenceNo.TabIndex = 31
        'cmbPropertyDetail
        Me.cmbPropertyDetail.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsForm, "_CPROPERTY_ID", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbPropertyDetail.DataSource = Me.bsCmbPropertyDetail
        Me.cmbPropertyDetail.DisplayMember = "CDESC"
        Me.cmbPropertyDetail.Location = New System.Drawing.Point(163, 11)
        Me.cmbPropertyDetail.Name = "cmbPropertyDetail"
        Me.cmbPropertyDetail.R_ConductorGridSource = Nothing
        Me.cmbPropertyDetail.R_ConductorSource = Me.conForm
        Me.cmbPropertyDetail.R_EnableADD = True
        Me.cmbPropertyDetail.Size = New System.Drawing.Size(294, 20)
        Me.cmbPropertyDetail.TabIndex = 30
        Me.cmbPropertyDetail.ValueMember = "CCODE"
        'R_RadLabel29
        Me.R_RadLabel29.AutoSize = False
        Me.R_RadLabel29.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel29.Location = New System.Drawing.Point(767, 431)
        Me.R_RadLabel29.Name = "R_RadLabel29"
        Me.R_RadLabel29.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel29.R_ResourceId = "_lblDate"
        Me.R_RadLabel29.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel29.TabIndex = 27
        Me.R_RadLabel29.Text = "_lblDate"
        Me.R_RadLabel29.Visible = False
        'R_RadLabel28
        Me.R_RadLabel28.AutoSize = False
        Me.R_RadLabel28.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel28.Location = New System.Drawing.Point(767, 412)
        Me.R_RadLabel28.Name = "R_RadLabel28"
        Me.R_RadLabel28.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel28.R_ResourceId = "_lblName"
        Me.R_RadLabel28.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel28.TabIndex = 26
        Me.R_RadLabel28.Text = "_lblName"
        Me.R_RadLabel28.Visible = False
        'R_RadLabel27
        Me.R_RadLabel27.AutoSize = False
        Me.R_RadLabel27.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel27.Location = New System.Drawing.Point(767, 388)
        Me.R_RadLabel27.Name = "R_RadLabel27"
        Me.R_RadLabel27.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel27.R_ResourceId = "_lblAcknowledgedBy"
        Me.R_RadLabel27.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel27.TabIndex = 25
        Me.R_RadLabel27.Text = "_lblAcknowledgedBy"
        Me.R_RadLabel27.Visible = False
        'R_RadLabel24
        Me.R_RadLabel24.AutoSize = False
        Me.R_RadLabel24.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel24.Location = New System.Drawing.Point(391, 431)
        Me.R_RadLabel24.Name = "R_RadLabel24"
        Me.R_RadLabel24.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel24.R_ResourceId = "_lblDate"
        Me.R_RadLabel24.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel24.TabIndex = 22
        Me.R_RadLabel24.Text = "_lblDate"
        Me.R_RadLabel24.Visible = False
        'R_RadLabel23
        Me.R_RadLabel23.AutoSize = False
        Me.R_RadLabel23.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel23.Location = New System.Drawing.Point(391, 412)
        Me.R_RadLabel23.Name = "R_RadLabel23"
        Me.R_RadLabel23.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel23.R_ResourceId = "_lblName"
        Me.R_RadLabel23.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel23.TabIndex = 21
        Me.R_RadLabel23.Text = "_lblName"
        Me.R_RadLabel23.Visible = False
        'R_RadLabel22
        Me.R_RadLabel22.AutoSize = False
        Me.R_RadLabel22.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel22.Location = New System.Drawing.Point(391, 388)
        Me.R_RadLabel22.Name = "R_RadLabel22"
        Me.R_RadLabel22.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel22.R_ResourceId = "_lblApprovedBy"
        Me.R_RadLabel22.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel22.TabIndex = 20
        Me.R_RadLabel22.Text = "_lblApprovedBy"
        Me.R_RadLabel22.Visible = False
        'R_RadLabel21
        Me.R_RadLabel21.AutoSize = False
        Me.R_RadLabel21.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel21.Location = New System.Drawing.Point(18, 432)
        Me.R_RadLabel21.Name = "R_RadLabel21"
        Me.R_RadLabel21.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel21.R_ResourceId = "_lblDate"
        Me.R_RadLabel21.Size = New System.Drawing.Size(115, 18)
        Me.R_RadLabel21.TabIndex = 19
        Me.R_RadLabel21.Text = "_lblDate"
        Me.R_RadLabel21.Visible = False
        'R_RadLabel20
        Me.R_RadLabel20.AutoSize = False
        Me.R_RadLabel20.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel20.Location = New System.Drawing.Point(18, 413)
        Me.R_RadLabel20.Name = "R_RadLabel20"
        Me.R_RadLabel20.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel20.R_ResourceId = "_lblName"
        Me.R_RadLabel20.Size = New System.Drawing.Size(115, 18)
        Me.R_RadLabel20.TabIndex = 18
        Me.R_RadLabel20.Text = "_lblName"
        Me.R_RadLabel20.Visible = False
        'R_RadLabel18
        Me.R_RadLabel18.AutoSize = False
        Me.R_RadLabel18.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel18.Location = New System.Drawing.Point(18, 388)
        Me.R_RadLabel18.Name = "R_RadLabel18"
        Me.R_RadLabel18.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel18.R_ResourceId = "_lblSubmittedBy"
        Me.R_RadLabel18.Size = New System.Drawing.Size(115, 18)
        Me.R_RadLabel18.TabIndex = 16
        Me.R_RadLabel18.Text = "_lblSubmittedBy"
        Me.R_RadLabel18.Visible = False
        'R_RadLabel12
        Me.R_RadLabel12.AutoSize = False
        Me.R_RadLabel12.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel12.Location = New System.Drawing.Point(672, 69)
        Me.R_RadLabel12.Name = "R_RadLabel12"
        Me.R_RadLabel12.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel12.R_ResourceId = "_lblZone"
        Me.R_RadLabel12.Size = New System.Drawing.Size(127, 18)
        Me.R_RadLabel12.TabIndex = 10
        Me.R_RadLabel12.Text = "_lblZone"
        'R_RadLabel10
        Me.R_RadLabel10.AutoSize = False
        Me.R_RadLabel10.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel10.Location = New System.Drawing.Point(672, 51)
        Me.R_RadLabel10.Name = "R_RadLabel10"
        Me.R_RadLabel10.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel10.R_ResourceId = "_lblOvertimeFor"
        Me.R_RadLabel10.Size = New System.Drawing.Size(127, 18)
        Me.R_RadLabel10.TabIndex = 8
        Me.R_RadLabel10.Text = "_lblOvertimeFor"
        'R_RadLabel9
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(672, 32)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel9.R_ResourceId = "_lblReferenceDate"
        Me.R_RadLabel9.Size = New System.Drawing.Size(127, 18)
        Me.R_RadLabel9.TabIndex = 7
        Me.R_RadLabel9.Text = "_lblReferenceDate"
        'R_RadLabel5
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(18, 108)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel5.R_ResourceId = "_lblTenant"
        Me.R_RadLabel5.Size = New System.Drawing.Size(139, 18)
        Me.R_RadLabel5.TabIndex = 3
        Me.R_RadLabel5.Text = "_lblTenant"
        'R_RadLabel4
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(18, 51)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel4.R_ResourceId = "_lblUnit"
        Me.R_RadLabel4.Size = New System.Drawing.Size(139, 18)
        Me.R_RadLabel4.TabIndex = 2
        Me.R_RadLabel4.Text = "_lblUnit"
        'R_RadLabel3
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(18, 32)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel3.R_ResourceId = "_lblReferenceNo"
        Me.R_RadLabel3.Size = New System.Drawing.Size(139, 18)
        Me.R_RadLabel3.TabIndex = 1
        Me.R_RadLabel3.Text = "_lblReferenceNo"
        'R_RadLabel2
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(18, 13)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel2.R_ResourceId = "_lblProperty"
        Me.R_RadLabel2.Size = New System.Drawing.Size(139, 18)
        Me.R_RadLabel2.TabIndex = 0
        Me.R_RadLabel2.Text = "_lblProperty"
        'R_RadTextBox1
        Me.R_RadTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CTRANSACTION_STATUS_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox1.Enabled = False
        Me.R_RadTextBox1.Location = New System.Drawing.Point(805, 85)
        Me.R_RadTextBox1.Name = "R_RadTextBox1"
        Me.R_RadTextBox1.R_ConductorGridSource = Nothing
        Me.R_RadTextBox1.R_ConductorSource = Me.conForm
        Me.R_RadTextBox1.R_UDT = Nothing
        Me.R_RadTextBox1.Size = New System.Drawing.Size(280, 20)
        Me.R_RadTextBox1.TabIndex = 85
        'R_RadLabel17
        Me.R_RadLabel17.AutoSize = False
        Me.R_RadLabel17.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel17.Location = New System.Drawing.Point(672, 88)
        Me.R_RadLabel17.Name = "R_RadLabel17"
        Me.R_RadLabel17.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel17.R_ResourceId = "_lblTransactionStatus"
        Me.R_RadLabel17.Size = New System.Drawing.Size(127, 18)
        Me.R_RadLabel17.TabIndex = 84
        Me.R_RadLabel17.Text = "_lblTransactionStatus"
        'txtRealizationStatus
        Me.txtRealizationStatus.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CWORKING_STATUS_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtRealizationStatus.Enabled = False
        Me.txtRealizationStatus.Location = New System.Drawing.Point(805, 104)
        Me.txtRealizationStatus.Name = "txtRealizationStatus"
        Me.txtRealizationStatus.R_ConductorGridSource = Nothing
        Me.txtRealizationStatus.R_ConductorSource = Me.conForm
        Me.txtRealizationStatus.R_UDT = Nothing
        Me.txtRealizationStatus.Size = New System.Drawing.Size(280, 20)
        Me.txtRealizationStatus.TabIndex = 87
        'lblRealizationStatus
        Me.lblRealizationStatus.AutoSize = False
        Me.lblRealizationStatus.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblRealizationStatus.Location = New System.Drawing.Point(672, 107)
        Me.lblRealizationStatus.Name = "lblRealizationStatus"
        Me.lblRealizationStatus.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.lblRealizationStatus.R_ResourceId = "_lblRealizationStatus"
        Me.lblRealizationStatus.Size = New System.Drawing.Size(127, 18)
        Me.lblRealizationStatus.TabIndex = 86
        Me.lblRealizationStatus.Text = "_lblRealizationStatus"
        'BPT00400
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.pv)
        Me.Name = "BPT00400"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.conForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGridDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGridHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbPropertyDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pv.ResumeLayout(False)
        Me.pvList.ResumeLayout(False)
        Me.pvList.PerformLayout()
        CType(Me.gvList.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvDetail.ResumeLayout(False)
        Me.pvDetail.PerformLayout()
        CType(Me.btnRedraft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFloor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBuilding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpWorkSchTimeTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpWorkSchTimeFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpWorkSchDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTermCondition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOvertimeDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOvertime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbOvertime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupTenant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnApprove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpReferenceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReferenceNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPropertyDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRealizationStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRealizationStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
