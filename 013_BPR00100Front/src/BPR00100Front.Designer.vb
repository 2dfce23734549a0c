Partial Class BPR00100
    Inherits R_FrontEnd.R_FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsCmbeFormType = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsCmbUnit = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.dtpFrom = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.dtpTo = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.rbSummaryReport = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rbDetailReport = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rbSelectedeForm = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.cbAlleForm = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbAllUnit = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cmbeFormType = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.cmbUnit = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbDraft = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbOpen = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbInprogress = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbApproved = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbClosed = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbRejected = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbCancelled = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbCompleted = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbOngoing = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbNew = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.txtSelectedeForm = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnlSelectedeForm = New R_FrontEnd.R_LookUp(Me.components)
        Me.btnPrint = New R_FrontEnd.R_CrystalOptionButton()
        Me.pnlDetail = New R_FrontEnd.R_RadPanel()
        Me.btnlSelectedTenant = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtTenant = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.rbTenant = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.btnlSelectedUnit = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtUnit = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.rbUnit = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.cbAllTrxStatus = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.pnlTrxStatus = New R_FrontEnd.R_RadPanel()
        Me.cbAllRealStatus = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnEmail = New R_FrontEnd.R_RadButton(Me.components)
        Me.ProgressBar1 = New R_FrontEnd.R_RadProgressBar(Me.components)
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbeFormType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbSummaryReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbDetailReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbSelectedeForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAlleForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAllUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbeFormType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbDraft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbInprogress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbApproved, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbRejected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbCancelled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbCompleted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOngoing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSelectedeForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnlSelectedeForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetail.SuspendLayout()
        CType(Me.btnlSelectedTenant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTenant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbTenant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnlSelectedUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAllTrxStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTrxStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTrxStatus.SuspendLayout()
        CType(Me.cbAllRealStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bsCmbProperty
        '
        Me.bsCmbProperty.DataSource = GetType(BPR00100Common.ComboBoxDTO)
        '
        'bsCmbeFormType
        '
        Me.bsCmbeFormType.DataSource = GetType(BPR00100Common.ComboBoxDTO)
        '
        'bsCmbUnit
        '
        Me.bsCmbUnit.DataSource = GetType(BPR00100Common.ComboBoxDTO)
        '
        'cmbProperty
        '
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CNAME"
        Me.cmbProperty.Location = New System.Drawing.Point(134, 28)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Nothing
        Me.cmbProperty.Size = New System.Drawing.Size(280, 20)
        Me.cmbProperty.TabIndex = 3
        Me.cmbProperty.ValueMember = "CCODE"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(28, 30)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel1.R_ResourceId = "_Property"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 2
        Me.R_RadLabel1.Text = "_Property"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(28, 54)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel2.R_ResourceId = "_PeriodFrom"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 4
        Me.R_RadLabel2.Text = "_PeriodFrom"
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(134, 52)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.NullText = "No Date Selected"
        Me.dtpFrom.R_ConductorGridSource = Nothing
        Me.dtpFrom.R_ConductorSource = Nothing
        Me.dtpFrom.Size = New System.Drawing.Size(164, 20)
        Me.dtpFrom.TabIndex = 5
        Me.dtpFrom.TabStop = False
        Me.dtpFrom.Value = New Date(CType(0, Long))
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(304, 54)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel3.R_ResourceId = "_To"
        Me.R_RadLabel3.Size = New System.Drawing.Size(27, 18)
        Me.R_RadLabel3.TabIndex = 6
        Me.R_RadLabel3.Text = "_To"
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(337, 52)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.NullText = "No Date Selected"
        Me.dtpTo.R_ConductorGridSource = Nothing
        Me.dtpTo.R_ConductorSource = Nothing
        Me.dtpTo.Size = New System.Drawing.Size(164, 20)
        Me.dtpTo.TabIndex = 7
        Me.dtpTo.TabStop = False
        Me.dtpTo.Value = New Date(CType(0, Long))
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(28, 78)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel4.R_ResourceId = "_ReportType"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 8
        Me.R_RadLabel4.Text = "_ReportType"
        '
        'rbSummaryReport
        '
        Me.rbSummaryReport.Location = New System.Drawing.Point(61, 102)
        Me.rbSummaryReport.Name = "rbSummaryReport"
        Me.rbSummaryReport.R_ConductorGridSource = Nothing
        Me.rbSummaryReport.R_ConductorSource = Nothing
        Me.rbSummaryReport.R_ResourceId = "_SummaryReport"
        Me.rbSummaryReport.Size = New System.Drawing.Size(106, 18)
        Me.rbSummaryReport.TabIndex = 9
        Me.rbSummaryReport.Text = "_SummaryReport"
        '
        'rbDetailReport
        '
        Me.rbDetailReport.Location = New System.Drawing.Point(61, 133)
        Me.rbDetailReport.Name = "rbDetailReport"
        Me.rbDetailReport.R_ConductorGridSource = Nothing
        Me.rbDetailReport.R_ConductorSource = Nothing
        Me.rbDetailReport.R_ResourceId = "_DetailReport"
        Me.rbDetailReport.Size = New System.Drawing.Size(88, 18)
        Me.rbDetailReport.TabIndex = 10
        Me.rbDetailReport.Text = "_DetailReport"
        '
        'rbSelectedeForm
        '
        Me.rbSelectedeForm.Location = New System.Drawing.Point(61, 320)
        Me.rbSelectedeForm.Name = "rbSelectedeForm"
        Me.rbSelectedeForm.R_ConductorGridSource = Nothing
        Me.rbSelectedeForm.R_ConductorSource = Nothing
        Me.rbSelectedeForm.R_ResourceId = "_PrinteForm"
        Me.rbSelectedeForm.Size = New System.Drawing.Size(80, 18)
        Me.rbSelectedeForm.TabIndex = 11
        Me.rbSelectedeForm.Text = "_PrinteForm"
        '
        'cbAlleForm
        '
        Me.cbAlleForm.Location = New System.Drawing.Point(14, 0)
        Me.cbAlleForm.Name = "cbAlleForm"
        Me.cbAlleForm.R_ConductorGridSource = Nothing
        Me.cbAlleForm.R_ConductorSource = Nothing
        Me.cbAlleForm.R_ResourceId = "_AlleForm"
        Me.cbAlleForm.Size = New System.Drawing.Size(69, 18)
        Me.cbAlleForm.TabIndex = 12
        Me.cbAlleForm.Text = "_AlleForm"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(34, 24)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel5.R_ResourceId = "_eFormType"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 13
        Me.R_RadLabel5.Text = "_eFormType"
        '
        'cbAllUnit
        '
        Me.cbAllUnit.Location = New System.Drawing.Point(14, 48)
        Me.cbAllUnit.Name = "cbAllUnit"
        Me.cbAllUnit.R_ConductorGridSource = Nothing
        Me.cbAllUnit.R_ConductorSource = Nothing
        Me.cbAllUnit.R_ResourceId = "_AllUnitTenant"
        Me.cbAllUnit.Size = New System.Drawing.Size(58, 18)
        Me.cbAllUnit.TabIndex = 14
        Me.cbAllUnit.Text = "_AllUnit"
        '
        'cmbeFormType
        '
        Me.cmbeFormType.DataSource = Me.bsCmbeFormType
        Me.cmbeFormType.DisplayMember = "CNAME"
        Me.cmbeFormType.Location = New System.Drawing.Point(140, 22)
        Me.cmbeFormType.Name = "cmbeFormType"
        Me.cmbeFormType.R_ConductorGridSource = Nothing
        Me.cmbeFormType.R_ConductorSource = Nothing
        Me.cmbeFormType.Size = New System.Drawing.Size(193, 20)
        Me.cmbeFormType.TabIndex = 16
        Me.cmbeFormType.ValueMember = "CCODE"
        '
        'cmbUnit
        '
        Me.cmbUnit.DataSource = Me.bsCmbUnit
        Me.cmbUnit.DisplayMember = "CCODE"
        Me.cmbUnit.Location = New System.Drawing.Point(550, 366)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.R_ConductorGridSource = Nothing
        Me.cmbUnit.R_ConductorSource = Nothing
        Me.cmbUnit.Size = New System.Drawing.Size(193, 20)
        Me.cmbUnit.TabIndex = 17
        Me.cmbUnit.ValueMember = "CCODE"
        Me.cmbUnit.Visible = False
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(34, 120)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel7.R_ResourceId = "_TransactionStatus"
        Me.R_RadLabel7.Size = New System.Drawing.Size(116, 18)
        Me.R_RadLabel7.TabIndex = 18
        Me.R_RadLabel7.Text = "_TransactionStatus"
        '
        'cbDraft
        '
        Me.cbDraft.Location = New System.Drawing.Point(9, 11)
        Me.cbDraft.Name = "cbDraft"
        Me.cbDraft.R_ConductorGridSource = Nothing
        Me.cbDraft.R_ConductorSource = Nothing
        Me.cbDraft.R_ResourceId = "_Draft"
        Me.cbDraft.Size = New System.Drawing.Size(50, 18)
        Me.cbDraft.TabIndex = 19
        Me.cbDraft.Text = "_Draft"
        '
        'cbOpen
        '
        Me.cbOpen.Location = New System.Drawing.Point(84, 11)
        Me.cbOpen.Name = "cbOpen"
        Me.cbOpen.R_ConductorGridSource = Nothing
        Me.cbOpen.R_ConductorSource = Nothing
        Me.cbOpen.R_ResourceId = "_Open"
        Me.cbOpen.Size = New System.Drawing.Size(52, 18)
        Me.cbOpen.TabIndex = 20
        Me.cbOpen.Text = "_Open"
        '
        'cbInprogress
        '
        Me.cbInprogress.Location = New System.Drawing.Point(161, 11)
        Me.cbInprogress.Name = "cbInprogress"
        Me.cbInprogress.R_ConductorGridSource = Nothing
        Me.cbInprogress.R_ConductorSource = Nothing
        Me.cbInprogress.R_ResourceId = "_Inprogress"
        Me.cbInprogress.Size = New System.Drawing.Size(78, 18)
        Me.cbInprogress.TabIndex = 21
        Me.cbInprogress.Text = "_Inprogress"
        '
        'cbApproved
        '
        Me.cbApproved.Location = New System.Drawing.Point(258, 11)
        Me.cbApproved.Name = "cbApproved"
        Me.cbApproved.R_ConductorGridSource = Nothing
        Me.cbApproved.R_ConductorSource = Nothing
        Me.cbApproved.R_ResourceId = "_Approved"
        Me.cbApproved.Size = New System.Drawing.Size(74, 18)
        Me.cbApproved.TabIndex = 22
        Me.cbApproved.Text = "_Approved"
        '
        'cbClosed
        '
        Me.cbClosed.Location = New System.Drawing.Point(360, 11)
        Me.cbClosed.Name = "cbClosed"
        Me.cbClosed.R_ConductorGridSource = Nothing
        Me.cbClosed.R_ConductorSource = Nothing
        Me.cbClosed.R_ResourceId = "_Closed"
        Me.cbClosed.Size = New System.Drawing.Size(59, 18)
        Me.cbClosed.TabIndex = 23
        Me.cbClosed.Text = "_Closed"
        '
        'cbRejected
        '
        Me.cbRejected.Location = New System.Drawing.Point(444, 11)
        Me.cbRejected.Name = "cbRejected"
        Me.cbRejected.R_ConductorGridSource = Nothing
        Me.cbRejected.R_ConductorSource = Nothing
        Me.cbRejected.R_ResourceId = "_Rejected"
        Me.cbRejected.Size = New System.Drawing.Size(68, 18)
        Me.cbRejected.TabIndex = 24
        Me.cbRejected.Text = "_Rejected"
        '
        'cbCancelled
        '
        Me.cbCancelled.Location = New System.Drawing.Point(541, 11)
        Me.cbCancelled.Name = "cbCancelled"
        Me.cbCancelled.R_ConductorGridSource = Nothing
        Me.cbCancelled.R_ConductorSource = Nothing
        Me.cbCancelled.R_ResourceId = "_Cancelled"
        Me.cbCancelled.Size = New System.Drawing.Size(73, 18)
        Me.cbCancelled.TabIndex = 25
        Me.cbCancelled.Text = "_Cancelled"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(550, 416)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel8.R_ResourceId = "_WorkingStatus"
        Me.R_RadLabel8.Size = New System.Drawing.Size(116, 18)
        Me.R_RadLabel8.TabIndex = 26
        Me.R_RadLabel8.Text = "_WorkingStatus"
        Me.R_RadLabel8.Visible = False
        '
        'cbCompleted
        '
        Me.cbCompleted.Location = New System.Drawing.Point(858, 416)
        Me.cbCompleted.Name = "cbCompleted"
        Me.cbCompleted.R_ConductorGridSource = Nothing
        Me.cbCompleted.R_ConductorSource = Nothing
        Me.cbCompleted.R_ResourceId = "_Completed"
        Me.cbCompleted.Size = New System.Drawing.Size(80, 18)
        Me.cbCompleted.TabIndex = 29
        Me.cbCompleted.Text = "_Completed"
        Me.cbCompleted.Visible = False
        '
        'cbOngoing
        '
        Me.cbOngoing.Location = New System.Drawing.Point(756, 416)
        Me.cbOngoing.Name = "cbOngoing"
        Me.cbOngoing.R_ConductorGridSource = Nothing
        Me.cbOngoing.R_ConductorSource = Nothing
        Me.cbOngoing.R_ResourceId = "_Ongoing"
        Me.cbOngoing.Size = New System.Drawing.Size(69, 18)
        Me.cbOngoing.TabIndex = 28
        Me.cbOngoing.Text = "_Ongoing"
        Me.cbOngoing.Visible = False
        '
        'cbNew
        '
        Me.cbNew.Location = New System.Drawing.Point(681, 416)
        Me.cbNew.Name = "cbNew"
        Me.cbNew.R_ConductorGridSource = Nothing
        Me.cbNew.R_ConductorSource = Nothing
        Me.cbNew.R_ResourceId = "_New"
        Me.cbNew.Size = New System.Drawing.Size(47, 18)
        Me.cbNew.TabIndex = 27
        Me.cbNew.Text = "_New"
        Me.cbNew.Visible = False
        '
        'txtSelectedeForm
        '
        Me.txtSelectedeForm.Enabled = False
        Me.txtSelectedeForm.Location = New System.Drawing.Point(147, 318)
        Me.txtSelectedeForm.Name = "txtSelectedeForm"
        Me.txtSelectedeForm.R_ConductorGridSource = Nothing
        Me.txtSelectedeForm.R_ConductorSource = Nothing
        Me.txtSelectedeForm.R_UDT = Nothing
        Me.txtSelectedeForm.Size = New System.Drawing.Size(169, 20)
        Me.txtSelectedeForm.TabIndex = 30
        '
        'btnlSelectedeForm
        '
        Me.btnlSelectedeForm.Enabled = False
        Me.btnlSelectedeForm.Location = New System.Drawing.Point(316, 318)
        Me.btnlSelectedeForm.Name = "btnlSelectedeForm"
        Me.btnlSelectedeForm.R_ConductorGridSource = Nothing
        Me.btnlSelectedeForm.R_ConductorSource = Nothing
        Me.btnlSelectedeForm.R_DescriptionId = Nothing
        Me.btnlSelectedeForm.R_Field_Description = ""
        Me.btnlSelectedeForm.R_Field_Value = ""
        Me.btnlSelectedeForm.R_ResourceId = Nothing
        Me.btnlSelectedeForm.R_TextBox_Description = Nothing
        Me.btnlSelectedeForm.R_TextBox_Value = Nothing
        Me.btnlSelectedeForm.R_Title = Nothing
        Me.btnlSelectedeForm.Size = New System.Drawing.Size(30, 20)
        Me.btnlSelectedeForm.TabIndex = 31
        Me.btnlSelectedeForm.Text = "..."
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(27, 392)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.R_NoDataMessage = ""
        Me.btnPrint.R_ReportTitle = Nothing
        Me.btnPrint.R_ShowExportButton = True
        Me.btnPrint.R_ShowPrintButton = True
        Me.btnPrint.Size = New System.Drawing.Size(474, 84)
        Me.btnPrint.TabIndex = 32
        '
        'pnlDetail
        '
        Me.pnlDetail.Controls.Add(Me.btnlSelectedTenant)
        Me.pnlDetail.Controls.Add(Me.txtTenant)
        Me.pnlDetail.Controls.Add(Me.rbTenant)
        Me.pnlDetail.Controls.Add(Me.btnlSelectedUnit)
        Me.pnlDetail.Controls.Add(Me.txtUnit)
        Me.pnlDetail.Controls.Add(Me.rbUnit)
        Me.pnlDetail.Controls.Add(Me.cbAllTrxStatus)
        Me.pnlDetail.Controls.Add(Me.R_RadLabel7)
        Me.pnlDetail.Controls.Add(Me.cmbeFormType)
        Me.pnlDetail.Controls.Add(Me.cbAllUnit)
        Me.pnlDetail.Controls.Add(Me.R_RadLabel5)
        Me.pnlDetail.Controls.Add(Me.cbAlleForm)
        Me.pnlDetail.Controls.Add(Me.pnlTrxStatus)
        Me.pnlDetail.Location = New System.Drawing.Point(84, 157)
        Me.pnlDetail.Name = "pnlDetail"
        Me.pnlDetail.R_ConductorGridSource = Nothing
        Me.pnlDetail.R_ConductorSource = Nothing
        Me.pnlDetail.Size = New System.Drawing.Size(1022, 147)
        Me.pnlDetail.TabIndex = 33
        '
        'btnlSelectedTenant
        '
        Me.btnlSelectedTenant.Enabled = False
        Me.btnlSelectedTenant.Location = New System.Drawing.Point(664, 70)
        Me.btnlSelectedTenant.Name = "btnlSelectedTenant"
        Me.btnlSelectedTenant.R_ConductorGridSource = Nothing
        Me.btnlSelectedTenant.R_ConductorSource = Nothing
        Me.btnlSelectedTenant.R_DescriptionId = Nothing
        Me.btnlSelectedTenant.R_Field_Description = ""
        Me.btnlSelectedTenant.R_Field_Value = ""
        Me.btnlSelectedTenant.R_ResourceId = Nothing
        Me.btnlSelectedTenant.R_TextBox_Description = Nothing
        Me.btnlSelectedTenant.R_TextBox_Value = Nothing
        Me.btnlSelectedTenant.R_Title = Nothing
        Me.btnlSelectedTenant.Size = New System.Drawing.Size(30, 20)
        Me.btnlSelectedTenant.TabIndex = 36
        Me.btnlSelectedTenant.Text = "..."
        '
        'txtTenant
        '
        Me.txtTenant.Enabled = False
        Me.txtTenant.Location = New System.Drawing.Point(495, 70)
        Me.txtTenant.Name = "txtTenant"
        Me.txtTenant.R_ConductorGridSource = Nothing
        Me.txtTenant.R_ConductorSource = Nothing
        Me.txtTenant.R_UDT = Nothing
        Me.txtTenant.Size = New System.Drawing.Size(169, 20)
        Me.txtTenant.TabIndex = 35
        '
        'rbTenant
        '
        Me.rbTenant.Location = New System.Drawing.Point(377, 72)
        Me.rbTenant.Name = "rbTenant"
        Me.rbTenant.R_ConductorGridSource = Nothing
        Me.rbTenant.R_ConductorSource = Nothing
        Me.rbTenant.R_ResourceId = "_rbTenant"
        Me.rbTenant.Size = New System.Drawing.Size(112, 18)
        Me.rbTenant.TabIndex = 34
        Me.rbTenant.Text = "_rbSelectedTenant"
        '
        'btnlSelectedUnit
        '
        Me.btnlSelectedUnit.Enabled = False
        Me.btnlSelectedUnit.Location = New System.Drawing.Point(309, 70)
        Me.btnlSelectedUnit.Name = "btnlSelectedUnit"
        Me.btnlSelectedUnit.R_ConductorGridSource = Nothing
        Me.btnlSelectedUnit.R_ConductorSource = Nothing
        Me.btnlSelectedUnit.R_DescriptionId = Nothing
        Me.btnlSelectedUnit.R_Field_Description = ""
        Me.btnlSelectedUnit.R_Field_Value = ""
        Me.btnlSelectedUnit.R_ResourceId = Nothing
        Me.btnlSelectedUnit.R_TextBox_Description = Nothing
        Me.btnlSelectedUnit.R_TextBox_Value = Nothing
        Me.btnlSelectedUnit.R_Title = Nothing
        Me.btnlSelectedUnit.Size = New System.Drawing.Size(30, 20)
        Me.btnlSelectedUnit.TabIndex = 33
        Me.btnlSelectedUnit.Text = "..."
        '
        'txtUnit
        '
        Me.txtUnit.Enabled = False
        Me.txtUnit.Location = New System.Drawing.Point(140, 70)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.R_ConductorGridSource = Nothing
        Me.txtUnit.R_ConductorSource = Nothing
        Me.txtUnit.R_UDT = Nothing
        Me.txtUnit.Size = New System.Drawing.Size(169, 20)
        Me.txtUnit.TabIndex = 32
        '
        'rbUnit
        '
        Me.rbUnit.Location = New System.Drawing.Point(34, 72)
        Me.rbUnit.Name = "rbUnit"
        Me.rbUnit.R_ConductorGridSource = Nothing
        Me.rbUnit.R_ConductorSource = Nothing
        Me.rbUnit.R_ResourceId = "_rbUnit"
        Me.rbUnit.Size = New System.Drawing.Size(99, 18)
        Me.rbUnit.TabIndex = 31
        Me.rbUnit.Text = "_rbSelectedUnit"
        '
        'cbAllTrxStatus
        '
        Me.cbAllTrxStatus.Location = New System.Drawing.Point(14, 96)
        Me.cbAllTrxStatus.Name = "cbAllTrxStatus"
        Me.cbAllTrxStatus.R_ConductorGridSource = Nothing
        Me.cbAllTrxStatus.R_ConductorSource = Nothing
        Me.cbAllTrxStatus.R_ResourceId = "_AllTransactionStatus"
        Me.cbAllTrxStatus.Size = New System.Drawing.Size(126, 18)
        Me.cbAllTrxStatus.TabIndex = 30
        Me.cbAllTrxStatus.Text = "_AllTransactionStatus"
        '
        'pnlTrxStatus
        '
        Me.pnlTrxStatus.Controls.Add(Me.cbDraft)
        Me.pnlTrxStatus.Controls.Add(Me.cbOpen)
        Me.pnlTrxStatus.Controls.Add(Me.cbInprogress)
        Me.pnlTrxStatus.Controls.Add(Me.cbApproved)
        Me.pnlTrxStatus.Controls.Add(Me.cbClosed)
        Me.pnlTrxStatus.Controls.Add(Me.cbRejected)
        Me.pnlTrxStatus.Controls.Add(Me.cbCancelled)
        Me.pnlTrxStatus.Location = New System.Drawing.Point(157, 107)
        Me.pnlTrxStatus.Name = "pnlTrxStatus"
        Me.pnlTrxStatus.R_ConductorGridSource = Nothing
        Me.pnlTrxStatus.R_ConductorSource = Nothing
        Me.pnlTrxStatus.Size = New System.Drawing.Size(634, 32)
        Me.pnlTrxStatus.TabIndex = 0
        '
        'cbAllRealStatus
        '
        Me.cbAllRealStatus.Location = New System.Drawing.Point(550, 392)
        Me.cbAllRealStatus.Name = "cbAllRealStatus"
        Me.cbAllRealStatus.R_ConductorGridSource = Nothing
        Me.cbAllRealStatus.R_ConductorSource = Nothing
        Me.cbAllRealStatus.R_ResourceId = "_AllRealStatus"
        Me.cbAllRealStatus.Size = New System.Drawing.Size(90, 18)
        Me.cbAllRealStatus.TabIndex = 31
        Me.cbAllRealStatus.Text = "_AllRealStatus"
        Me.cbAllRealStatus.Visible = False
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'btnEmail
        '
        Me.btnEmail.Location = New System.Drawing.Point(366, 316)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.R_ConductorGridSource = Nothing
        Me.btnEmail.R_ConductorSource = Nothing
        Me.btnEmail.R_DescriptionId = Nothing
        Me.btnEmail.R_ResourceId = "_btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(79, 24)
        Me.btnEmail.TabIndex = 34
        Me.btnEmail.Text = "_btnEmail"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(366, 341)
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        '
        '
        Me.ProgressBar1.RootElement.UseDefaultDisabledPaint = False
        Me.ProgressBar1.Size = New System.Drawing.Size(79, 10)
        Me.ProgressBar1.TabIndex = 35
        '
        'BPR00100
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.cbAllRealStatus)
        Me.Controls.Add(Me.pnlDetail)
        Me.Controls.Add(Me.cbCompleted)
        Me.Controls.Add(Me.cmbUnit)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.cbOngoing)
        Me.Controls.Add(Me.btnlSelectedeForm)
        Me.Controls.Add(Me.cbNew)
        Me.Controls.Add(Me.txtSelectedeForm)
        Me.Controls.Add(Me.R_RadLabel8)
        Me.Controls.Add(Me.rbSelectedeForm)
        Me.Controls.Add(Me.rbDetailReport)
        Me.Controls.Add(Me.rbSummaryReport)
        Me.Controls.Add(Me.R_RadLabel4)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.cmbProperty)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "BPR00100"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbeFormType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbSummaryReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbDetailReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbSelectedeForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAlleForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAllUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbeFormType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbDraft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbInprogress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbApproved, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbRejected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbCancelled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbCompleted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOngoing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelectedeForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnlSelectedeForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetail.ResumeLayout(False)
        Me.pnlDetail.PerformLayout()
        CType(Me.btnlSelectedTenant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTenant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbTenant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnlSelectedUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAllTrxStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTrxStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTrxStatus.ResumeLayout(False)
        Me.pnlTrxStatus.PerformLayout()
        CType(Me.cbAllRealStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
