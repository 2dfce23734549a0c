Imports R_FrontEnd
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01100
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
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.gvTransactionCode = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvTransactionCd = New System.Windows.Forms.BindingSource(Me.components)
        Me.conTransactionCd = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsForm = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource(Me.components)
        Me.tbTransactionCd = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbTransactionNm = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.cmbModulId = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbModulId = New System.Windows.Forms.BindingSource(Me.components)
        Me.tbRelatedTN = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbRelatedPI = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbRelatedRI = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.cmbAfterAppStatus = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbAfterAppStat = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_Edit1 = New R_FrontEnd.R_Edit(Me.components)
        Me.R_Save1 = New R_FrontEnd.R_Save(Me.components)
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel(Me.components)
        CType(Me.gvTransactionCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTransactionCode.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvTransactionCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conTransactionCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTransactionCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTransactionNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbModulId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbModulId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRelatedTN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRelatedPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbRelatedRI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAfterAppStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbAfterAppStat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvTransactionCode
        '
        Me.gvTransactionCode.EnableFastScrolling = True
        Me.gvTransactionCode.Location = New System.Drawing.Point(12, 12)
        '
        'gvTransactionCode.MasterTemplate
        '
        Me.gvTransactionCode.MasterTemplate.AllowAddNewRow = False
        Me.gvTransactionCode.MasterTemplate.AllowDeleteRow = False
        Me.gvTransactionCode.MasterTemplate.AllowEditRow = False
        Me.gvTransactionCode.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "_CTRANSACTION_NAME"
        GridViewTextBoxColumn1.HeaderText = "_CTRANSACTION_NAME"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "_CTRANSACTION_NAME"
        GridViewTextBoxColumn1.R_ResourceId = "_gvTransactionList"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 311
        GridViewTextBoxColumn2.FieldName = "_CTRANSACTION_CODE"
        GridViewTextBoxColumn2.HeaderText = "_CTRANSACTION_CODE"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "_CTRANSACTION_CODE"
        GridViewTextBoxColumn2.R_ResourceId = Nothing
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 32
        Me.gvTransactionCode.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.gvTransactionCode.MasterTemplate.DataSource = Me.bsGvTransactionCd
        Me.gvTransactionCode.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvTransactionCode.MasterTemplate.EnableFiltering = True
        Me.gvTransactionCode.MasterTemplate.EnableGrouping = False
        Me.gvTransactionCode.MasterTemplate.ShowFilteringRow = False
        Me.gvTransactionCode.MasterTemplate.ShowGroupedColumns = True
        Me.gvTransactionCode.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvTransactionCode.Name = "gvTransactionCode"
        Me.gvTransactionCode.R_ConductorGridSource = Nothing
        Me.gvTransactionCode.R_ConductorSource = Me.conTransactionCd
        Me.gvTransactionCode.R_DataAdded = False
        Me.gvTransactionCode.R_GridType = R_FrontEnd.R_eGridType.Grid
        Me.gvTransactionCode.R_NewRowText = Nothing
        Me.gvTransactionCode.ShowHeaderCellButtons = True
        Me.gvTransactionCode.Size = New System.Drawing.Size(331, 551)
        Me.gvTransactionCode.TabIndex = 0
        Me.gvTransactionCode.Text = "R_RadGridView1"
        '
        'bsGvTransactionCd
        '
        Me.bsGvTransactionCd.DataSource = GetType(GSM01100Front.GSM01100ServiceRef.GSM01100DTO)
        '
        'conTransactionCd
        '
        Me.conTransactionCd.R_BindingSource = Me.bsForm
        Me.conTransactionCd.R_ConductorParent = Nothing
        Me.conTransactionCd.R_IsHeader = True
        Me.conTransactionCd.R_RadGroupBox = Nothing
        '
        'bsForm
        '
        Me.bsForm.DataSource = GetType(GSM01100Front.GSM01100ServiceRef.GSM01100DTO)
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(365, 12)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel1.R_ResourceId = "_Property"
        Me.R_RadLabel1.Size = New System.Drawing.Size(147, 18)
        Me.R_RadLabel1.TabIndex = 1
        Me.R_RadLabel1.Text = "_Property"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(365, 69)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel2.R_ResourceId = "TransactionCode"
        Me.R_RadLabel2.Size = New System.Drawing.Size(147, 18)
        Me.R_RadLabel2.TabIndex = 2
        Me.R_RadLabel2.Text = "TransactionCode"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(365, 95)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel3.R_ResourceId = "TransactionName"
        Me.R_RadLabel3.Size = New System.Drawing.Size(147, 18)
        Me.R_RadLabel3.TabIndex = 2
        Me.R_RadLabel3.Text = "TransactionName"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(365, 120)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel4.R_ResourceId = "ModuleId"
        Me.R_RadLabel4.Size = New System.Drawing.Size(147, 18)
        Me.R_RadLabel4.TabIndex = 2
        Me.R_RadLabel4.Text = "ModuleId"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(365, 172)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel5.R_ResourceId = "RelatedTableName"
        Me.R_RadLabel5.Size = New System.Drawing.Size(147, 18)
        Me.R_RadLabel5.TabIndex = 2
        Me.R_RadLabel5.Text = "RelatedTableName"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(365, 198)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel6.R_ResourceId = "RelatedProgramId"
        Me.R_RadLabel6.Size = New System.Drawing.Size(147, 18)
        Me.R_RadLabel6.TabIndex = 2
        Me.R_RadLabel6.Text = "RelatedProgramId"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(365, 224)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel7.R_ResourceId = "RelatedReportId"
        Me.R_RadLabel7.Size = New System.Drawing.Size(147, 18)
        Me.R_RadLabel7.TabIndex = 2
        Me.R_RadLabel7.Text = "RelatedReportId"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(365, 278)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel8.R_ResourceId = "AfterApprovalStatus"
        Me.R_RadLabel8.Size = New System.Drawing.Size(147, 18)
        Me.R_RadLabel8.TabIndex = 2
        Me.R_RadLabel8.Text = "AfterApprovalStatus"
        '
        'cmbProperty
        '
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CNAME"
        Me.cmbProperty.Location = New System.Drawing.Point(539, 12)
        Me.cmbProperty.Name = "cmbProperty"
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Me.conTransactionCd
        Me.cmbProperty.R_EnableOTHER = True
        Me.cmbProperty.Size = New System.Drawing.Size(336, 20)
        Me.cmbProperty.TabIndex = 3
        Me.cmbProperty.ValueMember = "CCODE"
        '
        'bsCmbProperty
        '
        Me.bsCmbProperty.DataSource = GetType(GSM01100Common.GSM01100StreamDTO)
        '
        'tbTransactionCd
        '
        Me.tbTransactionCd.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CTRANSACTION_CODE", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbTransactionCd.Location = New System.Drawing.Point(539, 68)
        Me.tbTransactionCd.MaxLength = 20
        Me.tbTransactionCd.Name = "tbTransactionCd"
        Me.tbTransactionCd.R_ConductorGridSource = Nothing
        Me.tbTransactionCd.R_ConductorSource = Me.conTransactionCd
        Me.tbTransactionCd.R_EnableADD = True
        Me.tbTransactionCd.R_UDT = Nothing
        Me.tbTransactionCd.Size = New System.Drawing.Size(179, 20)
        Me.tbTransactionCd.TabIndex = 4
        '
        'tbTransactionNm
        '
        Me.tbTransactionNm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CTRANSACTION_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbTransactionNm.Location = New System.Drawing.Point(539, 94)
        Me.tbTransactionNm.MaxLength = 200
        Me.tbTransactionNm.Name = "tbTransactionNm"
        Me.tbTransactionNm.R_ConductorGridSource = Nothing
        Me.tbTransactionNm.R_ConductorSource = Me.conTransactionCd
        Me.tbTransactionNm.R_EnableADD = True
        Me.tbTransactionNm.R_EnableEDIT = True
        Me.tbTransactionNm.R_UDT = Nothing
        Me.tbTransactionNm.Size = New System.Drawing.Size(336, 20)
        Me.tbTransactionNm.TabIndex = 5
        '
        'cmbModulId
        '
        Me.cmbModulId.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsForm, "_CMODULE_ID", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbModulId.DataSource = Me.bsCmbModulId
        Me.cmbModulId.DisplayMember = "CNAME"
        Me.cmbModulId.Location = New System.Drawing.Point(539, 120)
        Me.cmbModulId.Name = "cmbModulId"
        Me.cmbModulId.R_ConductorGridSource = Nothing
        Me.cmbModulId.R_ConductorSource = Me.conTransactionCd
        Me.cmbModulId.R_EnableADD = True
        Me.cmbModulId.Size = New System.Drawing.Size(179, 20)
        Me.cmbModulId.TabIndex = 6
        Me.cmbModulId.ValueMember = "CCODE"
        '
        'bsCmbModulId
        '
        Me.bsCmbModulId.DataSource = GetType(GSM01100Common.GSM01100StreamDTO)
        '
        'tbRelatedTN
        '
        Me.tbRelatedTN.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CTABLE_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbRelatedTN.Location = New System.Drawing.Point(539, 171)
        Me.tbRelatedTN.MaxLength = 200
        Me.tbRelatedTN.Name = "tbRelatedTN"
        Me.tbRelatedTN.R_ConductorGridSource = Nothing
        Me.tbRelatedTN.R_ConductorSource = Me.conTransactionCd
        Me.tbRelatedTN.R_EnableADD = True
        Me.tbRelatedTN.R_EnableEDIT = True
        Me.tbRelatedTN.R_UDT = Nothing
        Me.tbRelatedTN.Size = New System.Drawing.Size(179, 20)
        Me.tbRelatedTN.TabIndex = 7
        '
        'tbRelatedPI
        '
        Me.tbRelatedPI.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CPROGRAM_ID", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbRelatedPI.Enabled = False
        Me.tbRelatedPI.Location = New System.Drawing.Point(539, 197)
        Me.tbRelatedPI.Name = "tbRelatedPI"
        Me.tbRelatedPI.R_ConductorGridSource = Nothing
        Me.tbRelatedPI.R_ConductorSource = Me.conTransactionCd
        Me.tbRelatedPI.R_EnableADD = True
        Me.tbRelatedPI.R_EnableEDIT = True
        Me.tbRelatedPI.R_UDT = Nothing
        Me.tbRelatedPI.Size = New System.Drawing.Size(179, 20)
        Me.tbRelatedPI.TabIndex = 8
        '
        'tbRelatedRI
        '
        Me.tbRelatedRI.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsForm, "_CREPORT_ID", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbRelatedRI.Location = New System.Drawing.Point(539, 223)
        Me.tbRelatedRI.Name = "tbRelatedRI"
        Me.tbRelatedRI.R_ConductorGridSource = Nothing
        Me.tbRelatedRI.R_ConductorSource = Me.conTransactionCd
        Me.tbRelatedRI.R_EnableADD = True
        Me.tbRelatedRI.R_EnableEDIT = True
        Me.tbRelatedRI.R_UDT = Nothing
        Me.tbRelatedRI.Size = New System.Drawing.Size(179, 20)
        Me.tbRelatedRI.TabIndex = 8
        '
        'cmbAfterAppStatus
        '
        Me.cmbAfterAppStatus.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsForm, "_CAFTER_APPROVAL_STATUS", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbAfterAppStatus.DataSource = Me.bsCmbAfterAppStat
        Me.cmbAfterAppStatus.DisplayMember = "CNAME"
        Me.cmbAfterAppStatus.Location = New System.Drawing.Point(539, 278)
        Me.cmbAfterAppStatus.Name = "cmbAfterAppStatus"
        Me.cmbAfterAppStatus.R_ConductorGridSource = Nothing
        Me.cmbAfterAppStatus.R_ConductorSource = Me.conTransactionCd
        Me.cmbAfterAppStatus.R_EnableADD = True
        Me.cmbAfterAppStatus.R_EnableEDIT = True
        Me.cmbAfterAppStatus.Size = New System.Drawing.Size(179, 20)
        Me.cmbAfterAppStatus.TabIndex = 1
        Me.cmbAfterAppStatus.ValueMember = "CCODE"
        '
        'bsCmbAfterAppStat
        '
        Me.bsCmbAfterAppStat.DataSource = GetType(GSM01100Common.GSM01100StreamDTO)
        '
        'R_Edit1
        '
        Me.R_Edit1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Edit1.Location = New System.Drawing.Point(365, 539)
        Me.R_Edit1.Name = "R_Edit1"
        Me.R_Edit1.R_ConductorSource = Me.conTransactionCd
        Me.R_Edit1.R_ResourceId = Nothing
        Me.R_Edit1.Size = New System.Drawing.Size(110, 24)
        Me.R_Edit1.TabIndex = 9
        Me.R_Edit1.Text = "R_Edit1"
        '
        'R_Save1
        '
        Me.R_Save1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Save1.Location = New System.Drawing.Point(1039, 539)
        Me.R_Save1.Name = "R_Save1"
        Me.R_Save1.R_ConductorSource = Me.conTransactionCd
        Me.R_Save1.R_ResourceId = Nothing
        Me.R_Save1.Size = New System.Drawing.Size(110, 24)
        Me.R_Save1.TabIndex = 10
        Me.R_Save1.Text = "R_Save1"
        '
        'R_Cancel1
        '
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(1155, 539)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.conTransactionCd
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(110, 24)
        Me.R_Cancel1.TabIndex = 11
        Me.R_Cancel1.Text = "R_Cancel1"
        '
        'GSM01100
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.R_Cancel1)
        Me.Controls.Add(Me.R_Save1)
        Me.Controls.Add(Me.R_Edit1)
        Me.Controls.Add(Me.cmbAfterAppStatus)
        Me.Controls.Add(Me.tbRelatedRI)
        Me.Controls.Add(Me.tbRelatedPI)
        Me.Controls.Add(Me.tbRelatedTN)
        Me.Controls.Add(Me.cmbModulId)
        Me.Controls.Add(Me.tbTransactionNm)
        Me.Controls.Add(Me.tbTransactionCd)
        Me.Controls.Add(Me.cmbProperty)
        Me.Controls.Add(Me.R_RadLabel8)
        Me.Controls.Add(Me.R_RadLabel7)
        Me.Controls.Add(Me.R_RadLabel6)
        Me.Controls.Add(Me.R_RadLabel5)
        Me.Controls.Add(Me.R_RadLabel4)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.gvTransactionCode)
        Me.Name = "GSM01100"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.gvTransactionCode.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTransactionCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvTransactionCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conTransactionCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTransactionCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTransactionNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbModulId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbModulId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRelatedTN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRelatedPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbRelatedRI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAfterAppStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbAfterAppStat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gvTransactionCode As R_FrontEnd.R_RadGridView
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents tbTransactionCd As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbTransactionNm As R_FrontEnd.R_RadTextBox
    Friend WithEvents cmbModulId As R_FrontEnd.R_RadDropDownList
    Friend WithEvents tbRelatedTN As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbRelatedPI As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbRelatedRI As R_FrontEnd.R_RadTextBox
    Friend WithEvents cmbAfterAppStatus As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_Edit1 As R_FrontEnd.R_Edit
    Friend WithEvents R_Save1 As R_FrontEnd.R_Save
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents conTransactionCd As R_FrontEnd.R_Conductor
    Friend WithEvents bsGvTransactionCd As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbModulId As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbAfterAppStat As System.Windows.Forms.BindingSource
    Friend WithEvents bsForm As System.Windows.Forms.BindingSource
End Class
