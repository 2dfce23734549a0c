<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01010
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
        Dim GridViewDecimalColumn1 As R_FrontEnd.R_GridViewDecimalColumn = New R_FrontEnd.R_GridViewDecimalColumn()
        Dim GridViewComboBoxColumn1 As R_FrontEnd.R_GridViewComboBoxColumn = New R_FrontEnd.R_GridViewComboBoxColumn()
        Dim GridViewComboBoxColumn2 As R_FrontEnd.R_GridViewComboBoxColumn = New R_FrontEnd.R_GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDecimalColumn2 As R_FrontEnd.R_GridViewDecimalColumn = New R_FrontEnd.R_GridViewDecimalColumn()
        Me.bsCmbDeptCode = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtTransCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.bsDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtTransName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.gvGSM01010List = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGSM01010List = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGrid = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.bsCmbPeriodNo = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.bsCmbDeptCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvGSM01010List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvGSM01010List.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGSM01010List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbPeriodNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bsCmbDeptCode
        '
        Me.bsCmbDeptCode.DataSource = GetType(GSM01000Front.GSM01010ServiceRef.GSM01010CmbDTO)
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(13, 13)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.H5
        Me.R_RadLabel1.R_ResourceId = "_Transaction Code"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_Transaction Code"
        '
        'txtTransCode
        '
        Me.txtTransCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_cTransactionCode", True))
        Me.txtTransCode.Enabled = False
        Me.txtTransCode.Location = New System.Drawing.Point(145, 11)
        Me.txtTransCode.Name = "txtTransCode"
        Me.txtTransCode.R_ConductorGridSource = Nothing
        Me.txtTransCode.R_ConductorSource = Nothing
        Me.txtTransCode.R_UDT = Nothing
        Me.txtTransCode.Size = New System.Drawing.Size(186, 20)
        Me.txtTransCode.TabIndex = 1
        Me.txtTransCode.TabStop = False
        '
        'bsDetail
        '
        Me.bsDetail.DataSource = GetType(GSM01000Front.GSM01010ServiceRef.GSM01010DTO)
        '
        'txtTransName
        '
        Me.txtTransName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_cTransactionName", True))
        Me.txtTransName.Enabled = False
        Me.txtTransName.Location = New System.Drawing.Point(337, 11)
        Me.txtTransName.Name = "txtTransName"
        Me.txtTransName.R_ConductorGridSource = Nothing
        Me.txtTransName.R_ConductorSource = Nothing
        Me.txtTransName.R_UDT = Nothing
        Me.txtTransName.Size = New System.Drawing.Size(564, 20)
        Me.txtTransName.TabIndex = 2
        Me.txtTransName.TabStop = False
        '
        'gvGSM01010List
        '
        Me.gvGSM01010List.Location = New System.Drawing.Point(13, 53)
        '
        'gvGSM01010List.MasterTemplate
        '
        Me.gvGSM01010List.MasterTemplate.AllowEditRow = False
        Me.gvGSM01010List.MasterTemplate.AutoGenerateColumns = False
        Me.gvGSM01010List.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn1.DataType = GetType(System.String)
        GridViewDecimalColumn1.DecimalPlaces = 0
        GridViewDecimalColumn1.FieldName = "_iYear"
        GridViewDecimalColumn1.FormatString = "{0:N0}"
        GridViewDecimalColumn1.HeaderText = "_cCYear"
        GridViewDecimalColumn1.IsVisible = False
        GridViewDecimalColumn1.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        GridViewDecimalColumn1.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        GridViewDecimalColumn1.MinWidth = 150
        GridViewDecimalColumn1.Name = "_iYear"
        GridViewDecimalColumn1.R_EnableADD = True
        GridViewDecimalColumn1.R_ResourceId = "_cCYear"
        GridViewDecimalColumn1.R_ThousandsSeparator = False
        GridViewDecimalColumn1.Width = 150
        GridViewComboBoxColumn1.DataSource = Me.bsCmbPeriodNo
        GridViewComboBoxColumn1.DisplayMember = "CDESC"
        GridViewComboBoxColumn1.FieldName = "_cPeriodNo"
        GridViewComboBoxColumn1.HeaderText = "_cPeriodNo"
        GridViewComboBoxColumn1.MinWidth = 150
        GridViewComboBoxColumn1.Name = "_cPeriodNo"
        GridViewComboBoxColumn1.R_EnableADD = True
        GridViewComboBoxColumn1.R_ResourceId = "_cPeriodNo"
        GridViewComboBoxColumn1.ValueMember = "cCode"
        GridViewComboBoxColumn1.Width = 181
        GridViewComboBoxColumn2.DataSource = Me.bsCmbDeptCode
        GridViewComboBoxColumn2.DisplayMember = "_cCode"
        GridViewComboBoxColumn2.FieldName = "_cDeptCode"
        GridViewComboBoxColumn2.HeaderText = "_cDeptCode"
        GridViewComboBoxColumn2.MinWidth = 150
        GridViewComboBoxColumn2.Name = "_cDeptCode"
        GridViewComboBoxColumn2.R_EnableADD = True
        GridViewComboBoxColumn2.R_ResourceId = "_cDeptCode"
        GridViewComboBoxColumn2.ValueMember = "_cCode"
        GridViewComboBoxColumn2.Width = 181
        GridViewTextBoxColumn1.FieldName = "_cDeptName"
        GridViewTextBoxColumn1.HeaderText = "_cDeptName"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.MinWidth = 300
        GridViewTextBoxColumn1.Name = "_cDeptName"
        GridViewTextBoxColumn1.R_ResourceId = "_cDeptName"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 362
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.DecimalPlaces = 0
        GridViewDecimalColumn2.FieldName = "_iLastNumber"
        GridViewDecimalColumn2.FormatString = "{0:N0}"
        GridViewDecimalColumn2.HeaderText = "_iLastNumber"
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn2.MinWidth = 122
        GridViewDecimalColumn2.Name = "_iLastNumber"
        GridViewDecimalColumn2.R_EnableADD = True
        GridViewDecimalColumn2.R_ResourceId = "_iLastNumber"
        GridViewDecimalColumn2.R_ThousandsSeparator = False
        GridViewDecimalColumn2.Width = 147
        Me.gvGSM01010List.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn1, GridViewComboBoxColumn1, GridViewComboBoxColumn2, GridViewTextBoxColumn1, GridViewDecimalColumn2})
        Me.gvGSM01010List.MasterTemplate.DataSource = Me.bsGSM01010List
        Me.gvGSM01010List.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvGSM01010List.MasterTemplate.EnableFiltering = True
        Me.gvGSM01010List.MasterTemplate.EnableGrouping = False
        Me.gvGSM01010List.MasterTemplate.ShowFilteringRow = False
        Me.gvGSM01010List.MasterTemplate.ShowGroupedColumns = True
        Me.gvGSM01010List.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvGSM01010List.Name = "gvGSM01010List"
        Me.gvGSM01010List.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvGSM01010List.R_ConductorGridSource = Me.conGrid
        Me.gvGSM01010List.R_ConductorSource = Nothing
        Me.gvGSM01010List.R_DataAdded = False
        Me.gvGSM01010List.R_NewRowText = Nothing
        Me.gvGSM01010List.ShowGroupPanel = False
        Me.gvGSM01010List.ShowHeaderCellButtons = True
        Me.gvGSM01010List.Size = New System.Drawing.Size(888, 375)
        Me.gvGSM01010List.TabIndex = 3
        Me.gvGSM01010List.Text = "R_RadGridView1"
        '
        'bsGSM01010List
        '
        Me.bsGSM01010List.DataSource = GetType(GSM01000Front.GSM01010StreamingServiceRef.GSM01010DocNumGridDTO)
        '
        'conGrid
        '
        Me.conGrid.R_ConductorParent = Nothing
        Me.conGrid.R_IsHeader = True
        Me.conGrid.R_RadGroupBox = Nothing
        '
        'bsCmbPeriodNo
        '
        Me.bsCmbPeriodNo.DataSource = GetType(GSM01000Common.GSM01000CommonDTO)
        '
        'GSM01010
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(913, 440)
        Me.Controls.Add(Me.gvGSM01010List)
        Me.Controls.Add(Me.txtTransName)
        Me.Controls.Add(Me.txtTransCode)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GSM01010"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.bsCmbDeptCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvGSM01010List.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvGSM01010List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGSM01010List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbPeriodNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtTransCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtTransName As R_FrontEnd.R_RadTextBox
    Friend WithEvents gvGSM01010List As R_FrontEnd.R_RadGridView
    Friend WithEvents bsGSM01010List As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbPeriodNo As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbDeptCode As System.Windows.Forms.BindingSource
    Friend WithEvents bsDetail As System.Windows.Forms.BindingSource
    Friend WithEvents conGrid As R_FrontEnd.R_ConductorGrid
End Class
