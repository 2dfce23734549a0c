<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPM00300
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
        Dim _CTRANSACTION_CODE As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTRANSACTION_NAME As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.cmbProperty = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbProperty = New System.Windows.Forms.BindingSource(Me.components)
        Me.conBPM00300 = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsBPM00300 = New System.Windows.Forms.BindingSource(Me.components)
        Me.gvBPM00300 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvBPM00300 = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.tbTransactionCd = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbTransactionNm = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbTermCondition = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_Edit1 = New R_FrontEnd.R_Edit(Me.components)
        Me.R_Save1 = New R_FrontEnd.R_Save(Me.components)
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel(Me.components)
        Me.cbEditable = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conBPM00300, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsBPM00300, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBPM00300, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBPM00300.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvBPM00300, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTransactionCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTransactionNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTermCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEditable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbProperty
        '
        Me.cmbProperty.DataSource = Me.bsCmbProperty
        Me.cmbProperty.DisplayMember = "CNAME"
        Me.cmbProperty.Enabled = False
        Me.cmbProperty.Location = New System.Drawing.Point(345, 12)
        Me.cmbProperty.Name = "cmbProperty"
        '
        '
        '
        Me.cmbProperty.R_ConductorGridSource = Nothing
        Me.cmbProperty.R_ConductorSource = Me.conBPM00300
        Me.cmbProperty.R_EnableOTHER = True
        Me.cmbProperty.Size = New System.Drawing.Size(491, 20)
        Me.cmbProperty.TabIndex = 0
        Me.cmbProperty.ValueMember = "CCODE"
        '
        'bsCmbProperty
        '
        Me.bsCmbProperty.DataSource = GetType(BPM00300Common.BPM00300StreamDTO)
        '
        'conBPM00300
        '
        Me.conBPM00300.R_BindingSource = Me.bsBPM00300
        Me.conBPM00300.R_ConductorParent = Nothing
        Me.conBPM00300.R_DisableDataNotFound = True
        Me.conBPM00300.R_IsHeader = True
        Me.conBPM00300.R_RadGroupBox = Nothing
        '
        'bsBPM00300
        '
        Me.bsBPM00300.DataSource = GetType(BPM00300Front.BPM00300ServiceRef.BPM00300DTO)
        '
        'gvBPM00300
        '
        Me.gvBPM00300.EnableFastScrolling = True
        Me.gvBPM00300.Location = New System.Drawing.Point(12, 38)
        '
        '
        '
        Me.gvBPM00300.MasterTemplate.AllowAddNewRow = False
        Me.gvBPM00300.MasterTemplate.AllowDeleteRow = False
        Me.gvBPM00300.MasterTemplate.AllowEditRow = False
        Me.gvBPM00300.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.HeaderCells
        _CTRANSACTION_CODE.FieldName = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.HeaderText = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.Name = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.R_ResourceId = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.R_UDT = Nothing
        _CTRANSACTION_CODE.Width = 154
        _CTRANSACTION_NAME.FieldName = "_CTRANSACTION_NAME"
        _CTRANSACTION_NAME.HeaderText = "_CTRANSACTION_NAME"
        _CTRANSACTION_NAME.Name = "_CTRANSACTION_NAME"
        _CTRANSACTION_NAME.R_ResourceId = "_CTRANSACTION_NAME"
        _CTRANSACTION_NAME.R_UDT = Nothing
        _CTRANSACTION_NAME.Width = 368
        Me.gvBPM00300.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {_CTRANSACTION_CODE, _CTRANSACTION_NAME})
        Me.gvBPM00300.MasterTemplate.DataSource = Me.bsGvBPM00300
        Me.gvBPM00300.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvBPM00300.MasterTemplate.EnableFiltering = True
        Me.gvBPM00300.MasterTemplate.EnableGrouping = False
        Me.gvBPM00300.MasterTemplate.ShowFilteringRow = False
        Me.gvBPM00300.MasterTemplate.ShowGroupedColumns = True
        Me.gvBPM00300.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvBPM00300.Name = "gvBPM00300"
        '
        '
        '
        Me.gvBPM00300.R_ConductorGridSource = Nothing
        Me.gvBPM00300.R_ConductorSource = Me.conBPM00300
        Me.gvBPM00300.R_DataAdded = False
        Me.gvBPM00300.R_GridType = R_FrontEnd.R_eGridType.FixGrid
        Me.gvBPM00300.R_NewRowText = Nothing
        Me.gvBPM00300.ShowHeaderCellButtons = True
        Me.gvBPM00300.Size = New System.Drawing.Size(541, 525)
        Me.gvBPM00300.TabIndex = 1
        Me.gvBPM00300.Text = "R_RadGridView1"
        '
        'bsGvBPM00300
        '
        Me.bsGvBPM00300.DataSource = GetType(BPM00300Front.BPM00300ServiceRef.BPM00300DTO)
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(585, 39)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.FontNormal
        Me.R_RadLabel1.R_ResourceId = "TransactionCode"
        Me.R_RadLabel1.Size = New System.Drawing.Size(126, 18)
        Me.R_RadLabel1.TabIndex = 2
        Me.R_RadLabel1.Text = "TransactionCode"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(585, 65)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.FontNormal
        Me.R_RadLabel2.R_ResourceId = "TransactionName"
        Me.R_RadLabel2.Size = New System.Drawing.Size(126, 18)
        Me.R_RadLabel2.TabIndex = 3
        Me.R_RadLabel2.Text = "TransactionName"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(585, 91)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.FontNormal
        Me.R_RadLabel3.R_ResourceId = "TermAndCondition"
        Me.R_RadLabel3.Size = New System.Drawing.Size(126, 18)
        Me.R_RadLabel3.TabIndex = 3
        Me.R_RadLabel3.Text = "Term and Condition"
        '
        'tbTransactionCd
        '
        Me.tbTransactionCd.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00300, "_CTRANSACTION_CODE", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbTransactionCd.Enabled = False
        Me.tbTransactionCd.Location = New System.Drawing.Point(717, 38)
        Me.tbTransactionCd.MaxLength = 20
        Me.tbTransactionCd.Name = "tbTransactionCd"
        '
        '
        '
        Me.tbTransactionCd.R_ConductorGridSource = Nothing
        Me.tbTransactionCd.R_ConductorSource = Me.conBPM00300
        Me.tbTransactionCd.R_UDT = Nothing
        Me.tbTransactionCd.Size = New System.Drawing.Size(400, 20)
        Me.tbTransactionCd.TabIndex = 4
        '
        'tbTransactionNm
        '
        Me.tbTransactionNm.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00300, "_CTRANSACTION_NAME", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbTransactionNm.Enabled = False
        Me.tbTransactionNm.Location = New System.Drawing.Point(717, 64)
        Me.tbTransactionNm.MaxLength = 200
        Me.tbTransactionNm.Name = "tbTransactionNm"
        '
        '
        '
        Me.tbTransactionNm.R_ConductorGridSource = Nothing
        Me.tbTransactionNm.R_ConductorSource = Me.conBPM00300
        Me.tbTransactionNm.R_UDT = Nothing
        Me.tbTransactionNm.Size = New System.Drawing.Size(400, 20)
        Me.tbTransactionNm.TabIndex = 5
        '
        'tbTermCondition
        '
        Me.tbTermCondition.AcceptsReturn = True
        Me.tbTermCondition.AutoSize = False
        Me.tbTermCondition.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsBPM00300, "_CTERM_CONDITION", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbTermCondition.Location = New System.Drawing.Point(717, 90)
        Me.tbTermCondition.Multiline = True
        Me.tbTermCondition.Name = "tbTermCondition"
        '
        '
        '
        Me.tbTermCondition.R_ConductorGridSource = Nothing
        Me.tbTermCondition.R_ConductorSource = Me.conBPM00300
        Me.tbTermCondition.R_EnableEDIT = True
        Me.tbTermCondition.R_UDT = Nothing
        Me.tbTermCondition.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbTermCondition.Size = New System.Drawing.Size(400, 294)
        Me.tbTermCondition.TabIndex = 5
        '
        'R_Edit1
        '
        Me.R_Edit1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Edit1.Location = New System.Drawing.Point(585, 539)
        Me.R_Edit1.Name = "R_Edit1"
        Me.R_Edit1.R_ConductorSource = Me.conBPM00300
        Me.R_Edit1.R_ResourceId = Nothing
        Me.R_Edit1.Size = New System.Drawing.Size(110, 24)
        Me.R_Edit1.TabIndex = 10
        Me.R_Edit1.Text = "R_Edit1"
        '
        'R_Save1
        '
        Me.R_Save1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Save1.Location = New System.Drawing.Point(891, 539)
        Me.R_Save1.Name = "R_Save1"
        Me.R_Save1.R_ConductorSource = Me.conBPM00300
        Me.R_Save1.R_ResourceId = Nothing
        Me.R_Save1.Size = New System.Drawing.Size(110, 24)
        Me.R_Save1.TabIndex = 11
        Me.R_Save1.Text = "R_Save1"
        '
        'R_Cancel1
        '
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(1007, 539)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.conBPM00300
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(110, 24)
        Me.R_Cancel1.TabIndex = 12
        Me.R_Cancel1.Text = "R_Cancel1"
        '
        'cbEditable
        '
        Me.cbEditable.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsBPM00300, "_LEDITABLE_ON_TRX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbEditable.Location = New System.Drawing.Point(585, 440)
        Me.cbEditable.Name = "cbEditable"
        '
        '
        '
        Me.cbEditable.R_ConductorGridSource = Nothing
        Me.cbEditable.R_ConductorSource = Me.conBPM00300
        Me.cbEditable.R_EnableEDIT = True
        Me.cbEditable.R_ResourceId = "EditableOnTransaction"
        Me.cbEditable.Size = New System.Drawing.Size(133, 18)
        Me.cbEditable.TabIndex = 6
        Me.cbEditable.Text = "EditableOnTransaction"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(213, 14)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.FontNormal
        Me.R_RadLabel4.R_ResourceId = "_Property"
        Me.R_RadLabel4.Size = New System.Drawing.Size(126, 18)
        Me.R_RadLabel4.TabIndex = 13
        Me.R_RadLabel4.Text = "_Property"
        '
        'BPM00300
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.R_RadLabel4)
        Me.Controls.Add(Me.cbEditable)
        Me.Controls.Add(Me.R_Cancel1)
        Me.Controls.Add(Me.R_Save1)
        Me.Controls.Add(Me.R_Edit1)
        Me.Controls.Add(Me.tbTermCondition)
        Me.Controls.Add(Me.tbTransactionNm)
        Me.Controls.Add(Me.tbTransactionCd)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.gvBPM00300)
        Me.Controls.Add(Me.cmbProperty)
        Me.Name = "BPM00300"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.cmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conBPM00300, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsBPM00300, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBPM00300.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBPM00300, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvBPM00300, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTransactionCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTransactionNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbTermCondition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEditable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents gvBPM00300 As R_FrontEnd.R_RadGridView
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents tbTransactionCd As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbTransactionNm As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbTermCondition As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_Edit1 As R_FrontEnd.R_Edit
    Friend WithEvents R_Save1 As R_FrontEnd.R_Save
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents conBPM00300 As R_FrontEnd.R_Conductor
    Friend WithEvents bsGvBPM00300 As System.Windows.Forms.BindingSource
    Friend WithEvents bsBPM00300 As System.Windows.Forms.BindingSource
    Friend WithEvents cbEditable As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource
End Class
