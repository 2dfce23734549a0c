<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPI00100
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
        Dim _CREFERENCE_NO As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CWORKING_STATUS_DESC As R_FrontEnd.R_GridViewTextBoxColumn
        Dim _CTRANSACTION_NAME As R_FrontEnd.R_GridViewTextBoxColumn
        Dim _CREFERENCE_DATE As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTENANT_NAME As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CUNIT_TYPE As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTRANSACTION_STATUS_DESC As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CPROPERTY_ID As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTENANT_ID As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTRANSACTION_CODE As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTRANSACTION_STATUS As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        _CWORKING_STATUS_DESC = New R_FrontEnd.R_GridViewTextBoxColumn()
        _CTRANSACTION_NAME = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbAll = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource(Me.components)
        Me.dtpFrom = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.dtpTo = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.cbDraftTS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbOpenTS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbInprogressTS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbApprovedTS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbClosedTS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbRejectedTS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbCanceledTS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbOpenWS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbInprogressWS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbClosedWS = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.btnSmartFilter = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnGenerateInquiry = New R_FrontEnd.R_RadButton(Me.components)
        Me.gv = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGrid = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnDetail = New R_FrontEnd.R_Detail(Me.components)
        Me.cmbType = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsType = New System.Windows.Forms.BindingSource(Me.components)
        Me.cbPeriod = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbAllRealStatus = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbAllTrxStatus = New R_FrontEnd.R_RadCheckBox(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbDraftTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOpenTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbInprogressTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbApprovedTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbClosedTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbRejectedTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbCanceledTS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOpenWS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbInprogressWS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbClosedWS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSmartFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnGenerateInquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAllRealStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAllTrxStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(13, 32)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.NormalText
        Me.R_RadLabel1.R_ResourceId = "_Property"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_Property"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(13, 80)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.NormalText
        Me.R_RadLabel2.R_ResourceId = "_eFormType"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "_eFormType"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(14, 152)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.NormalText
        Me.R_RadLabel4.R_ResourceId = "_TransactionStatus"
        Me.R_RadLabel4.Size = New System.Drawing.Size(110, 18)
        Me.R_RadLabel4.TabIndex = 3
        Me.R_RadLabel4.Text = "_TransactionStatus"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(14, 200)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.NormalText
        Me.R_RadLabel5.R_ResourceId = "_WorkingStatus"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 4
        Me.R_RadLabel5.Text = "_WorkingStatus"
        '
        'cbAll
        '
        Me.cbAll.Location = New System.Drawing.Point(14, 56)
        Me.cbAll.Name = "cbAll"
        Me.cbAll.R_ConductorGridSource = Nothing
        Me.cbAll.R_ConductorSource = Nothing
        Me.cbAll.R_ResourceId = "_AlleForm"
        Me.cbAll.Size = New System.Drawing.Size(69, 18)
        Me.cbAll.TabIndex = 5
        Me.cbAll.Text = "_AlleForm"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(281, 103)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.NormalText
        Me.R_RadLabel6.R_ResourceId = "_To"
        Me.R_RadLabel6.Size = New System.Drawing.Size(29, 18)
        Me.R_RadLabel6.TabIndex = 6
        Me.R_RadLabel6.Text = "_To"
        '
        'cmbProperty
        '
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CNAME"
        Me.cmbProperty.Location = New System.Drawing.Point(148, 30)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Nothing
        Me.cmbProperty.Size = New System.Drawing.Size(410, 20)
        Me.cmbProperty.TabIndex = 1
        Me.cmbProperty.ValueMember = "CCODE"
        '
        'bsCmbProperty
        '
        Me.bsCmbProperty.DataSource = GetType(BPI00100Common.BPI00100StreamDTO)
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(148, 102)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.NullText = "No Date Selected"
        Me.dtpFrom.R_ConductorGridSource = Nothing
        Me.dtpFrom.R_ConductorSource = Nothing
        Me.dtpFrom.Size = New System.Drawing.Size(109, 20)
        Me.dtpFrom.TabIndex = 8
        Me.dtpFrom.TabStop = False
        Me.dtpFrom.Value = New Date(0)
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(325, 101)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.NullText = "No Date Selected"
        Me.dtpTo.R_ConductorGridSource = Nothing
        Me.dtpTo.R_ConductorSource = Nothing
        Me.dtpTo.Size = New System.Drawing.Size(109, 20)
        Me.dtpTo.TabIndex = 9
        Me.dtpTo.TabStop = False
        Me.dtpTo.Value = New Date(0)
        '
        'cbDraftTS
        '
        Me.cbDraftTS.Location = New System.Drawing.Point(149, 153)
        Me.cbDraftTS.Name = "cbDraftTS"
        Me.cbDraftTS.R_ConductorGridSource = Nothing
        Me.cbDraftTS.R_ConductorSource = Nothing
        Me.cbDraftTS.R_ResourceId = "_Draft"
        Me.cbDraftTS.Size = New System.Drawing.Size(50, 18)
        Me.cbDraftTS.TabIndex = 10
        Me.cbDraftTS.Text = "_Draft"
        '
        'cbOpenTS
        '
        Me.cbOpenTS.Location = New System.Drawing.Point(261, 153)
        Me.cbOpenTS.Name = "cbOpenTS"
        Me.cbOpenTS.R_ConductorGridSource = Nothing
        Me.cbOpenTS.R_ConductorSource = Nothing
        Me.cbOpenTS.R_ResourceId = "_Open"
        Me.cbOpenTS.Size = New System.Drawing.Size(52, 18)
        Me.cbOpenTS.TabIndex = 11
        Me.cbOpenTS.Text = "_Open"
        '
        'cbInprogressTS
        '
        Me.cbInprogressTS.Location = New System.Drawing.Point(373, 153)
        Me.cbInprogressTS.Name = "cbInprogressTS"
        Me.cbInprogressTS.R_ConductorGridSource = Nothing
        Me.cbInprogressTS.R_ConductorSource = Nothing
        Me.cbInprogressTS.R_ResourceId = "_Inprogress"
        Me.cbInprogressTS.Size = New System.Drawing.Size(78, 18)
        Me.cbInprogressTS.TabIndex = 12
        Me.cbInprogressTS.Text = "_Inprogress"
        '
        'cbApprovedTS
        '
        Me.cbApprovedTS.Location = New System.Drawing.Point(485, 153)
        Me.cbApprovedTS.Name = "cbApprovedTS"
        Me.cbApprovedTS.R_ConductorGridSource = Nothing
        Me.cbApprovedTS.R_ConductorSource = Nothing
        Me.cbApprovedTS.R_ResourceId = "_Approved"
        Me.cbApprovedTS.Size = New System.Drawing.Size(74, 18)
        Me.cbApprovedTS.TabIndex = 13
        Me.cbApprovedTS.Text = "_Approved"
        '
        'cbClosedTS
        '
        Me.cbClosedTS.Location = New System.Drawing.Point(597, 153)
        Me.cbClosedTS.Name = "cbClosedTS"
        Me.cbClosedTS.R_ConductorGridSource = Nothing
        Me.cbClosedTS.R_ConductorSource = Nothing
        Me.cbClosedTS.R_ResourceId = "_Closed"
        Me.cbClosedTS.Size = New System.Drawing.Size(59, 18)
        Me.cbClosedTS.TabIndex = 14
        Me.cbClosedTS.Text = "_Closed"
        '
        'cbRejectedTS
        '
        Me.cbRejectedTS.Location = New System.Drawing.Point(709, 153)
        Me.cbRejectedTS.Name = "cbRejectedTS"
        Me.cbRejectedTS.R_ConductorGridSource = Nothing
        Me.cbRejectedTS.R_ConductorSource = Nothing
        Me.cbRejectedTS.R_ResourceId = "_Rejected"
        Me.cbRejectedTS.Size = New System.Drawing.Size(68, 18)
        Me.cbRejectedTS.TabIndex = 15
        Me.cbRejectedTS.Text = "_Rejected"
        '
        'cbCanceledTS
        '
        Me.cbCanceledTS.Location = New System.Drawing.Point(817, 153)
        Me.cbCanceledTS.Name = "cbCanceledTS"
        Me.cbCanceledTS.R_ConductorGridSource = Nothing
        Me.cbCanceledTS.R_ConductorSource = Nothing
        Me.cbCanceledTS.R_ResourceId = "_Canceled"
        Me.cbCanceledTS.Size = New System.Drawing.Size(71, 18)
        Me.cbCanceledTS.TabIndex = 16
        Me.cbCanceledTS.Text = "_Canceled"
        '
        'cbOpenWS
        '
        Me.cbOpenWS.Location = New System.Drawing.Point(149, 201)
        Me.cbOpenWS.Name = "cbOpenWS"
        Me.cbOpenWS.R_ConductorGridSource = Nothing
        Me.cbOpenWS.R_ConductorSource = Nothing
        Me.cbOpenWS.R_ResourceId = "_New"
        Me.cbOpenWS.Size = New System.Drawing.Size(52, 18)
        Me.cbOpenWS.TabIndex = 17
        Me.cbOpenWS.Text = "_Open"
        '
        'cbInprogressWS
        '
        Me.cbInprogressWS.Location = New System.Drawing.Point(261, 201)
        Me.cbInprogressWS.Name = "cbInprogressWS"
        Me.cbInprogressWS.R_ConductorGridSource = Nothing
        Me.cbInprogressWS.R_ConductorSource = Nothing
        Me.cbInprogressWS.R_ResourceId = "_Ongoing"
        Me.cbInprogressWS.Size = New System.Drawing.Size(78, 18)
        Me.cbInprogressWS.TabIndex = 18
        Me.cbInprogressWS.Text = "_Inprogress"
        '
        'cbClosedWS
        '
        Me.cbClosedWS.Location = New System.Drawing.Point(373, 201)
        Me.cbClosedWS.Name = "cbClosedWS"
        Me.cbClosedWS.R_ConductorGridSource = Nothing
        Me.cbClosedWS.R_ConductorSource = Nothing
        Me.cbClosedWS.R_ResourceId = "_Completed"
        Me.cbClosedWS.Size = New System.Drawing.Size(80, 18)
        Me.cbClosedWS.TabIndex = 19
        Me.cbClosedWS.Text = "_Completed"
        '
        'btnSmartFilter
        '
        Me.btnSmartFilter.Location = New System.Drawing.Point(576, 194)
        Me.btnSmartFilter.Name = "btnSmartFilter"
        Me.btnSmartFilter.R_ConductorGridSource = Nothing
        Me.btnSmartFilter.R_ConductorSource = Nothing
        Me.btnSmartFilter.R_DescriptionId = Nothing
        Me.btnSmartFilter.R_ResourceId = "_SmartFilter"
        Me.btnSmartFilter.Size = New System.Drawing.Size(110, 24)
        Me.btnSmartFilter.TabIndex = 20
        Me.btnSmartFilter.Text = "_SmartFilter"
        Me.btnSmartFilter.Visible = False
        '
        'btnGenerateInquiry
        '
        Me.btnGenerateInquiry.Location = New System.Drawing.Point(13, 226)
        Me.btnGenerateInquiry.Name = "btnGenerateInquiry"
        Me.btnGenerateInquiry.R_ConductorGridSource = Nothing
        Me.btnGenerateInquiry.R_ConductorSource = Nothing
        Me.btnGenerateInquiry.R_DescriptionId = Nothing
        Me.btnGenerateInquiry.R_ResourceId = "_GenerateInquiry"
        Me.btnGenerateInquiry.Size = New System.Drawing.Size(110, 24)
        Me.btnGenerateInquiry.TabIndex = 21
        Me.btnGenerateInquiry.Text = "_GenerateInquiry"
        '
        'gv
        '
        Me.gv.EnableFastScrolling = True
        Me.gv.Location = New System.Drawing.Point(12, 258)
        '
        '
        '
        Me.gv.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        _CREFERENCE_NO.FieldName = "_CREFERENCE_NO"
        _CREFERENCE_NO.HeaderText = "_CREFERENCE_NO"
        _CREFERENCE_NO.IsAutoGenerated = True
        _CREFERENCE_NO.Name = "_CREFERENCE_NO"
        _CREFERENCE_NO.R_ResourceId = "_gvReferenceNo"
        _CREFERENCE_NO.R_UDT = Nothing
        _CREFERENCE_NO.Width = 155
        _CREFERENCE_DATE.FieldName = "_CREFERENCE_DATE"
        _CREFERENCE_DATE.HeaderText = "_CREFERENCE_DATE"
        _CREFERENCE_DATE.IsAutoGenerated = True
        _CREFERENCE_DATE.Name = "_CREFERENCE_DATE"
        _CREFERENCE_DATE.R_ResourceId = "_gvRefDate"
        _CREFERENCE_DATE.R_UDT = Nothing
        _CREFERENCE_DATE.Width = 112
        _CTENANT_NAME.FieldName = "_CTENANT_NAME"
        _CTENANT_NAME.HeaderText = "_CTENANT_NAME"
        _CTENANT_NAME.IsAutoGenerated = True
        _CTENANT_NAME.Name = "_CTENANT_NAME"
        _CTENANT_NAME.R_ResourceId = "_gvTenantName"
        _CTENANT_NAME.R_UDT = Nothing
        _CTENANT_NAME.Width = 194
        _CUNIT_TYPE.FieldName = "_CUNIT_TYPE"
        _CUNIT_TYPE.HeaderText = "_CUNIT_TYPE"
        _CUNIT_TYPE.IsAutoGenerated = True
        _CUNIT_TYPE.Name = "_CUNIT_TYPE"
        _CUNIT_TYPE.R_ResourceId = "_gvUnit"
        _CUNIT_TYPE.R_UDT = Nothing
        _CUNIT_TYPE.Width = 112
        _CTRANSACTION_STATUS_DESC.FieldName = "_CTRANSACTION_STATUS_DESC"
        _CTRANSACTION_STATUS_DESC.HeaderText = "_CTRANSACTION_STATUS_DESC"
        _CTRANSACTION_STATUS_DESC.IsAutoGenerated = True
        _CTRANSACTION_STATUS_DESC.Name = "_CTRANSACTION_STATUS_DESC"
        _CTRANSACTION_STATUS_DESC.R_ResourceId = "_gvTransactionStatus"
        _CTRANSACTION_STATUS_DESC.R_UDT = Nothing
        _CTRANSACTION_STATUS_DESC.Width = 231
        _CPROPERTY_ID.FieldName = "_CPROPERTY_ID"
        _CPROPERTY_ID.HeaderText = "_CPROPERTY_ID"
        _CPROPERTY_ID.IsAutoGenerated = True
        _CPROPERTY_ID.IsVisible = False
        _CPROPERTY_ID.Name = "_CPROPERTY_ID"
        _CPROPERTY_ID.R_ResourceId = Nothing
        _CPROPERTY_ID.R_UDT = Nothing
        _CPROPERTY_ID.Width = 48
        _CTENANT_ID.FieldName = "_CTENANT_ID"
        _CTENANT_ID.HeaderText = "_CTENANT_ID"
        _CTENANT_ID.IsAutoGenerated = True
        _CTENANT_ID.IsVisible = False
        _CTENANT_ID.Name = "_CTENANT_ID"
        _CTENANT_ID.R_ResourceId = Nothing
        _CTENANT_ID.R_UDT = Nothing
        _CTRANSACTION_CODE.FieldName = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.HeaderText = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.IsAutoGenerated = True
        _CTRANSACTION_CODE.IsVisible = False
        _CTRANSACTION_CODE.Name = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.R_ResourceId = Nothing
        _CTRANSACTION_CODE.R_UDT = Nothing
        _CTRANSACTION_CODE.Width = 52
        _CTRANSACTION_STATUS.FieldName = "_CTRANSACTION_STATUS"
        _CTRANSACTION_STATUS.HeaderText = "_CTRANSACTION_STATUS"
        _CTRANSACTION_STATUS.IsAutoGenerated = True
        _CTRANSACTION_STATUS.IsVisible = False
        _CTRANSACTION_STATUS.Name = "_CTRANSACTION_STATUS"
        _CTRANSACTION_STATUS.R_ResourceId = Nothing
        _CTRANSACTION_STATUS.R_UDT = Nothing
        _CTRANSACTION_STATUS.Width = 54
        _CWORKING_STATUS_DESC.FieldName = "_CWORKING_STATUS_DESC"
        _CWORKING_STATUS_DESC.HeaderText = "_CWORKING_STATUS_DESC"
        _CWORKING_STATUS_DESC.Name = "_CWORKING_STATUS_DESC"
        _CWORKING_STATUS_DESC.R_ResourceId = "_gvWorkingStatus"
        _CWORKING_STATUS_DESC.R_UDT = Nothing
        _CWORKING_STATUS_DESC.Width = 217
        _CTRANSACTION_NAME.FieldName = "_CTRANSACTION_NAME"
        _CTRANSACTION_NAME.HeaderText = "_CTRANSACTION_NAME"
        _CTRANSACTION_NAME.Name = "_CTRANSACTION_NAME"
        _CTRANSACTION_NAME.R_ResourceId = "_gvDocumentType"
        _CTRANSACTION_NAME.R_UDT = Nothing
        _CTRANSACTION_NAME.Width = 218
        Me.gv.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {_CREFERENCE_NO, _CREFERENCE_DATE, _CTENANT_NAME, _CUNIT_TYPE, _CTRANSACTION_STATUS_DESC, _CPROPERTY_ID, _CTENANT_ID, _CTRANSACTION_CODE, _CTRANSACTION_STATUS, _CWORKING_STATUS_DESC, _CTRANSACTION_NAME})
        Me.gv.MasterTemplate.DataSource = Me.bsGrid
        Me.gv.MasterTemplate.EnableAlternatingRowColor = True
        Me.gv.MasterTemplate.EnableFiltering = True
        Me.gv.MasterTemplate.EnableGrouping = False
        Me.gv.MasterTemplate.ShowFilteringRow = False
        Me.gv.MasterTemplate.ShowGroupedColumns = True
        Me.gv.MasterTemplate.ShowHeaderCellButtons = True
        Me.gv.Name = "gv"
        Me.gv.R_ConductorGridSource = Nothing
        Me.gv.R_ConductorSource = Nothing
        Me.gv.R_DataAdded = False
        Me.gv.R_NewRowText = Nothing
        Me.gv.ShowHeaderCellButtons = True
        Me.gv.Size = New System.Drawing.Size(1253, 271)
        Me.gv.TabIndex = 22
        Me.gv.Text = "R_RadGridView1"
        '
        'bsGrid
        '
        Me.bsGrid.DataSource = GetType(BPI00100Front.BPI00100ServiceRef.BPI00100DTO)
        '
        'btnDetail
        '
        Me.btnDetail.Location = New System.Drawing.Point(1155, 539)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.R_ConductorGridSource = Nothing
        Me.btnDetail.R_ConductorSource = Nothing
        Me.btnDetail.R_DescriptionId = Nothing
        Me.btnDetail.R_ResourceId = "R_Detail1"
        Me.btnDetail.R_Title = Nothing
        Me.btnDetail.Size = New System.Drawing.Size(110, 24)
        Me.btnDetail.TabIndex = 1
        Me.btnDetail.Text = "R_Detail1"
        '
        'cmbType
        '
        Me.cmbType.DataSource = Me.bsType
        Me.cmbType.DisplayMember = "CTRANSACTION_NAME"
        Me.cmbType.Location = New System.Drawing.Point(148, 78)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.R_ConductorGridSource = Nothing
        Me.cmbType.R_ConductorSource = Nothing
        Me.cmbType.Size = New System.Drawing.Size(162, 20)
        Me.cmbType.TabIndex = 7
        Me.cmbType.ValueMember = "CTRANSACTION_CODE"
        '
        'bsType
        '
        Me.bsType.DataSource = GetType(BPI00100Common.BPI00100StreamDTO)
        '
        'cbPeriod
        '
        Me.cbPeriod.Location = New System.Drawing.Point(14, 104)
        Me.cbPeriod.Name = "cbPeriod"
        Me.cbPeriod.R_ConductorGridSource = Nothing
        Me.cbPeriod.R_ConductorSource = Nothing
        Me.cbPeriod.R_ResourceId = "_PeriodFrom"
        Me.cbPeriod.Size = New System.Drawing.Size(83, 18)
        Me.cbPeriod.TabIndex = 23
        Me.cbPeriod.Text = "_PeriodFrom"
        '
        'cbAllRealStatus
        '
        Me.cbAllRealStatus.Location = New System.Drawing.Point(14, 176)
        Me.cbAllRealStatus.Name = "cbAllRealStatus"
        Me.cbAllRealStatus.R_ConductorGridSource = Nothing
        Me.cbAllRealStatus.R_ConductorSource = Nothing
        Me.cbAllRealStatus.R_ResourceId = "_AllRealStatus"
        Me.cbAllRealStatus.Size = New System.Drawing.Size(90, 18)
        Me.cbAllRealStatus.TabIndex = 33
        Me.cbAllRealStatus.Text = "_AllRealStatus"
        '
        'cbAllTrxStatus
        '
        Me.cbAllTrxStatus.Location = New System.Drawing.Point(14, 128)
        Me.cbAllTrxStatus.Name = "cbAllTrxStatus"
        Me.cbAllTrxStatus.R_ConductorGridSource = Nothing
        Me.cbAllTrxStatus.R_ConductorSource = Nothing
        Me.cbAllTrxStatus.R_ResourceId = "_AllTransactionStatus"
        Me.cbAllTrxStatus.Size = New System.Drawing.Size(126, 18)
        Me.cbAllTrxStatus.TabIndex = 32
        Me.cbAllTrxStatus.Text = "_AllTransactionStatus"
        '
        'BPI00100
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.cbAllRealStatus)
        Me.Controls.Add(Me.cbAllTrxStatus)
        Me.Controls.Add(Me.cbPeriod)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.btnDetail)
        Me.Controls.Add(Me.gv)
        Me.Controls.Add(Me.btnGenerateInquiry)
        Me.Controls.Add(Me.btnSmartFilter)
        Me.Controls.Add(Me.cbClosedWS)
        Me.Controls.Add(Me.cbInprogressWS)
        Me.Controls.Add(Me.cbOpenWS)
        Me.Controls.Add(Me.cbCanceledTS)
        Me.Controls.Add(Me.cbRejectedTS)
        Me.Controls.Add(Me.cbClosedTS)
        Me.Controls.Add(Me.cbApprovedTS)
        Me.Controls.Add(Me.cbInprogressTS)
        Me.Controls.Add(Me.cbOpenTS)
        Me.Controls.Add(Me.cbDraftTS)
        Me.Controls.Add(Me.dtpTo)
        Me.Controls.Add(Me.dtpFrom)
        Me.Controls.Add(Me.cmbProperty)
        Me.Controls.Add(Me.R_RadLabel6)
        Me.Controls.Add(Me.cbAll)
        Me.Controls.Add(Me.R_RadLabel5)
        Me.Controls.Add(Me.R_RadLabel4)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "BPI00100"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbDraftTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOpenTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbInprogressTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbApprovedTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbClosedTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbRejectedTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbCanceledTS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOpenWS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbInprogressWS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbClosedWS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSmartFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnGenerateInquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAllRealStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAllTrxStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbAll As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents dtpFrom As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents dtpTo As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents cbDraftTS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbOpenTS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbInprogressTS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbApprovedTS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbClosedTS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbRejectedTS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbCanceledTS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbOpenWS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbInprogressWS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbClosedWS As R_FrontEnd.R_RadCheckBox
    Friend WithEvents btnSmartFilter As R_FrontEnd.R_RadButton
    Friend WithEvents btnGenerateInquiry As R_FrontEnd.R_RadButton
    Friend WithEvents gv As R_FrontEnd.R_RadGridView
    Friend WithEvents btnDetail As R_FrontEnd.R_Detail
    Friend WithEvents cmbType As R_FrontEnd.R_RadDropDownList
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource
    Friend WithEvents bsType As System.Windows.Forms.BindingSource
    Friend WithEvents bsGrid As System.Windows.Forms.BindingSource
    Friend WithEvents cbPeriod As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbAllRealStatus As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbAllTrxStatus As R_FrontEnd.R_RadCheckBox

End Class
