<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPM00500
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
        Dim GridViewComboBoxColumn1 As R_FrontEnd.R_GridViewComboBoxColumn = New R_FrontEnd.R_GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As R_FrontEnd.R_GridViewDateTimeColumn = New R_FrontEnd.R_GridViewDateTimeColumn()
        Me.gvBPM00500 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.conGvBPM00500 = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.btnDetailUser = New R_FrontEnd.R_Detail(Me.components)
        Me.bsCmbApproval = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsGvBPM00500 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.gvBPM00500, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBPM00500.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGvBPM00500, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDetailUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvBPM00500, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvBPM00500
        '
        Me.gvBPM00500.EnableFastScrolling = True
        Me.gvBPM00500.Location = New System.Drawing.Point(12, 12)
        Me.gvBPM00500.MasterTemplate.AllowAddNewRow = False
        Me.gvBPM00500.MasterTemplate.AllowDeleteRow = False
        Me.gvBPM00500.MasterTemplate.AutoGenerateColumns = False
        Me.gvBPM00500.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewComboBoxColumn1.DataSource = Me.bsCmbApproval
        GridViewComboBoxColumn1.DataType = GetType(Byte)
        GridViewComboBoxColumn1.DisplayMember = "CNAME"
        GridViewComboBoxColumn1.FieldName = "_CAPPROVAL_OPTION"
        GridViewComboBoxColumn1.HeaderText = "_CAPPROVAL_OPTION"
        GridViewComboBoxColumn1.MinWidth = 200
        GridViewComboBoxColumn1.Name = "_CAPPROVAL_OPTION"
        GridViewComboBoxColumn1.R_EnableEDIT = True
        GridViewComboBoxColumn1.R_ResourceId = "_IAPPROVAL_OPTION"
        GridViewComboBoxColumn1.ValueMember = "CCODE"
        GridViewComboBoxColumn1.Width = 227
        GridViewTextBoxColumn1.FieldName = "_CAPPROVAL_CODE"
        GridViewTextBoxColumn1.HeaderText = "_CAPPROVAL_CODE"
        GridViewTextBoxColumn1.Name = "_CAPPROVAL_CODE"
        GridViewTextBoxColumn1.R_ResourceId = "_CAPPROVAL_CODE"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 259
        GridViewTextBoxColumn2.FieldName = "_CAPPROVAL_NAME"
        GridViewTextBoxColumn2.HeaderText = "_CAPPROVAL_NAME"
        GridViewTextBoxColumn2.Name = "_CAPPROVAL_NAME"
        GridViewTextBoxColumn2.R_ResourceId = "_CAPPROVAL_NAME"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 181
        GridViewTextBoxColumn3.FieldName = "_CAPV_LOG_GRP"
        GridViewTextBoxColumn3.HeaderText = "_CAPV_LOG_GRP"
        GridViewTextBoxColumn3.MinWidth = 180
        GridViewTextBoxColumn3.Name = "_CAPV_LOG_GRP"
        GridViewTextBoxColumn3.R_ResourceId = "_CAPV_LOG_GRP"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 205
        GridViewTextBoxColumn4.FieldName = "_CUPDATE_DATE"
        GridViewTextBoxColumn4.HeaderText = "_CUPDATE_DATE"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.MinWidth = 150
        GridViewTextBoxColumn4.Name = "_CUPDATE_DATE"
        GridViewTextBoxColumn4.R_ResourceId = "_CUPDATE_DATE"
        GridViewTextBoxColumn4.R_UDT = Nothing
        GridViewTextBoxColumn4.Width = 150
        GridViewTextBoxColumn5.FieldName = "_CUPDATE_BY"
        GridViewTextBoxColumn5.HeaderText = "_CUPDATE_BY"
        GridViewTextBoxColumn5.MinWidth = 150
        GridViewTextBoxColumn5.Name = "_CUPDATE_BY"
        GridViewTextBoxColumn5.R_ResourceId = "_CUPDATE_BY"
        GridViewTextBoxColumn5.R_UDT = Nothing
        GridViewTextBoxColumn5.Width = 196
        GridViewDateTimeColumn1.ExcelExportType = CType(12, Telerik.WinControls.UI.Export.DisplayFormatType)
        GridViewDateTimeColumn1.FieldName = "_DUPDATE_DATE"
        GridViewDateTimeColumn1.FilteringMode = CType(2, Telerik.WinControls.UI.GridViewTimeFilteringMode)
        GridViewDateTimeColumn1.FormatString = "{0: M/d/yyyy }"
        GridViewDateTimeColumn1.HeaderText = "_DUPDATE_DATE"
        GridViewDateTimeColumn1.MinWidth = 150
        GridViewDateTimeColumn1.Name = "_DUPDATE_DATE"
        GridViewDateTimeColumn1.R_MinDate = New Date(CType(0, Long))
        GridViewDateTimeColumn1.R_ResourceId = "_DUPDATE_DATE"
        GridViewDateTimeColumn1.Width = 170
        Me.gvBPM00500.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewComboBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDateTimeColumn1})
        Me.gvBPM00500.MasterTemplate.DataSource = Me.bsGvBPM00500
        Me.gvBPM00500.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvBPM00500.MasterTemplate.EnableFiltering = True
        Me.gvBPM00500.MasterTemplate.EnableGrouping = False
        Me.gvBPM00500.MasterTemplate.ShowFilteringRow = False
        Me.gvBPM00500.MasterTemplate.ShowGroupedColumns = True
        Me.gvBPM00500.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvBPM00500.Name = "gvBPM00500"
        Me.gvBPM00500.R_ConductorGridSource = Me.conGvBPM00500
        Me.gvBPM00500.R_ConductorSource = Nothing
        Me.gvBPM00500.R_DataAdded = False
        Me.gvBPM00500.R_NewRowText = Nothing
        Me.gvBPM00500.ShowHeaderCellButtons = True
        Me.gvBPM00500.Size = New System.Drawing.Size(1253, 521)
        Me.gvBPM00500.TabIndex = 0
        Me.gvBPM00500.Text = "R_RadGridView1"
        '
        'conGvBPM00500
        '
        Me.conGvBPM00500.R_ConductorParent = Nothing
        Me.conGvBPM00500.R_IsHeader = True
        Me.conGvBPM00500.R_RadGroupBox = Nothing
        '
        'btnDetailUser
        '
        Me.btnDetailUser.Location = New System.Drawing.Point(12, 539)
        Me.btnDetailUser.Name = "btnDetailUser"
        Me.btnDetailUser.R_ConductorGridSource = Nothing
        Me.btnDetailUser.R_ConductorSource = Nothing
        Me.btnDetailUser.R_DescriptionId = Nothing
        Me.btnDetailUser.R_ResourceId = "User"
        Me.btnDetailUser.R_Title = Nothing
        Me.btnDetailUser.Size = New System.Drawing.Size(110, 24)
        Me.btnDetailUser.TabIndex = 1
        Me.btnDetailUser.Text = "User"
        '
        'bsCmbApproval
        '
        Me.bsCmbApproval.DataSource = GetType(BPM00500Common.BPM00500StreamDTO)
        '
        'bsGvBPM00500
        '
        Me.bsGvBPM00500.DataSource = GetType(BPM00500Front.BPM00500ServiceRef.BPM00500DTO)
        '
        'BPM00500
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.btnDetailUser)
        Me.Controls.Add(Me.gvBPM00500)
        Me.Name = "BPM00500"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.gvBPM00500.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBPM00500, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGvBPM00500, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDetailUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvBPM00500, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gvBPM00500 As R_FrontEnd.R_RadGridView
    Friend WithEvents btnDetailUser As R_FrontEnd.R_Detail
    Friend WithEvents bsGvBPM00500 As System.Windows.Forms.BindingSource
    Friend WithEvents conGvBPM00500 As R_FrontEnd.R_ConductorGrid
    Friend WithEvents bsCmbApproval As System.Windows.Forms.BindingSource
End Class
