<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSI01100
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
        Dim GridViewDateTimeColumn1 As R_FrontEnd.R_GridViewDateTimeColumn = New R_FrontEnd.R_GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.PredefinedDock = New R_FrontEnd.R_PredefinedDock(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.ddlModule = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsModuleCombobox = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtActivityCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUserCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookActivity = New R_FrontEnd.R_LookUp(Me.components)
        Me.btnLookUser = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtActivityDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUserDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.dtpFromModule = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.dtpToModule = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.btnRefresh = New R_FrontEnd.R_RadButton(Me.components)
        Me.gvLogModule = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsLogModule = New System.Windows.Forms.BindingSource(Me.components)
        Me.cndModule = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsModuleCombobox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActivityCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookActivity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActivityDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFromModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpToModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLogModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLogModule.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsLogModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cndModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PredefinedDock
        '
        Me.PredefinedDock.R_ConductorGridSource = Nothing
        Me.PredefinedDock.R_ConductorSource = Nothing
        Me.PredefinedDock.R_CopyAccess = True
        Me.PredefinedDock.R_DockIndex = 0
        Me.PredefinedDock.R_HeaderTitle = ""
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(13, 5)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Standard
        Me.R_RadLabel1.R_ResourceId = "_Module"
        Me.R_RadLabel1.Size = New System.Drawing.Size(62, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_Module"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(13, 30)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Standard
        Me.R_RadLabel2.R_ResourceId = "_Activity"
        Me.R_RadLabel2.Size = New System.Drawing.Size(62, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "_Activity"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(13, 53)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Standard
        Me.R_RadLabel3.R_ResourceId = "_User"
        Me.R_RadLabel3.Size = New System.Drawing.Size(62, 18)
        Me.R_RadLabel3.TabIndex = 2
        Me.R_RadLabel3.Text = "_User"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(13, 78)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Standard
        Me.R_RadLabel4.R_ResourceId = "_From"
        Me.R_RadLabel4.Size = New System.Drawing.Size(55, 18)
        Me.R_RadLabel4.TabIndex = 3
        Me.R_RadLabel4.Text = "_From"
        '
        'ddlModule
        '
        Me.ddlModule.DataSource = Me.bsModuleCombobox
        Me.ddlModule.DisplayMember = "cDescription"
        Me.ddlModule.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.ddlModule.Location = New System.Drawing.Point(82, 5)
        Me.ddlModule.Name = "ddlModule"
        Me.ddlModule.R_ConductorGridSource = Nothing
        Me.ddlModule.R_ConductorSource = Nothing
        Me.ddlModule.Size = New System.Drawing.Size(195, 20)
        Me.ddlModule.TabIndex = 4
        Me.ddlModule.ValueMember = "cCode"
        '
        'bsModuleCombobox
        '
        Me.bsModuleCombobox.DataSource = GetType(GSI01100Common.GSI01100ComboboxDTO)
        '
        'txtActivityCode
        '
        Me.txtActivityCode.Location = New System.Drawing.Point(82, 28)
        Me.txtActivityCode.Name = "txtActivityCode"
        Me.txtActivityCode.R_ConductorGridSource = Nothing
        Me.txtActivityCode.R_ConductorSource = Nothing
        Me.txtActivityCode.R_UDT = Nothing
        Me.txtActivityCode.Size = New System.Drawing.Size(75, 20)
        Me.txtActivityCode.TabIndex = 5
        '
        'txtUserCode
        '
        Me.txtUserCode.Location = New System.Drawing.Point(82, 51)
        Me.txtUserCode.Name = "txtUserCode"
        Me.txtUserCode.R_ConductorGridSource = Nothing
        Me.txtUserCode.R_ConductorSource = Nothing
        Me.txtUserCode.R_UDT = Nothing
        Me.txtUserCode.Size = New System.Drawing.Size(75, 20)
        Me.txtUserCode.TabIndex = 6
        '
        'btnLookActivity
        '
        Me.btnLookActivity.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnLookActivity.Location = New System.Drawing.Point(157, 28)
        Me.btnLookActivity.Name = "btnLookActivity"
        Me.btnLookActivity.R_ConductorGridSource = Nothing
        Me.btnLookActivity.R_ConductorSource = Nothing
        Me.btnLookActivity.R_DescriptionId = Nothing
        Me.btnLookActivity.R_Field_Description = ""
        Me.btnLookActivity.R_Field_Value = ""
        Me.btnLookActivity.R_ResourceId = Nothing
        Me.btnLookActivity.R_TextBox_Description = Nothing
        Me.btnLookActivity.R_TextBox_Value = Nothing
        Me.btnLookActivity.R_Title = Nothing
        Me.btnLookActivity.Size = New System.Drawing.Size(30, 20)
        Me.btnLookActivity.TabIndex = 7
        Me.btnLookActivity.Text = "..."
        '
        'btnLookUser
        '
        Me.btnLookUser.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnLookUser.Location = New System.Drawing.Point(157, 51)
        Me.btnLookUser.Name = "btnLookUser"
        Me.btnLookUser.R_ConductorGridSource = Nothing
        Me.btnLookUser.R_ConductorSource = Nothing
        Me.btnLookUser.R_DescriptionId = Nothing
        Me.btnLookUser.R_Field_Description = ""
        Me.btnLookUser.R_Field_Value = ""
        Me.btnLookUser.R_ResourceId = Nothing
        Me.btnLookUser.R_TextBox_Description = Nothing
        Me.btnLookUser.R_TextBox_Value = Nothing
        Me.btnLookUser.R_Title = Nothing
        Me.btnLookUser.Size = New System.Drawing.Size(30, 20)
        Me.btnLookUser.TabIndex = 8
        Me.btnLookUser.Text = "..."
        '
        'txtActivityDesc
        '
        Me.txtActivityDesc.Enabled = False
        Me.txtActivityDesc.Location = New System.Drawing.Point(188, 28)
        Me.txtActivityDesc.Name = "txtActivityDesc"
        Me.txtActivityDesc.R_ConductorGridSource = Nothing
        Me.txtActivityDesc.R_ConductorSource = Nothing
        Me.txtActivityDesc.R_UDT = Nothing
        Me.txtActivityDesc.Size = New System.Drawing.Size(344, 20)
        Me.txtActivityDesc.TabIndex = 9
        '
        'txtUserDesc
        '
        Me.txtUserDesc.Enabled = False
        Me.txtUserDesc.Location = New System.Drawing.Point(188, 51)
        Me.txtUserDesc.Name = "txtUserDesc"
        Me.txtUserDesc.R_ConductorGridSource = Nothing
        Me.txtUserDesc.R_ConductorSource = Nothing
        Me.txtUserDesc.R_UDT = Nothing
        Me.txtUserDesc.Size = New System.Drawing.Size(344, 20)
        Me.txtUserDesc.TabIndex = 10
        '
        'dtpFromModule
        '
        Me.dtpFromModule.Location = New System.Drawing.Point(82, 75)
        Me.dtpFromModule.Name = "dtpFromModule"
        Me.dtpFromModule.NullText = "No Date Selected"
        Me.dtpFromModule.R_ConductorGridSource = Nothing
        Me.dtpFromModule.R_ConductorSource = Nothing
        Me.dtpFromModule.Size = New System.Drawing.Size(124, 20)
        Me.dtpFromModule.TabIndex = 11
        Me.dtpFromModule.TabStop = False
        Me.dtpFromModule.Value = New Date(CType(0, Long))
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(213, 77)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Standard
        Me.R_RadLabel5.R_ResourceId = "_To"
        Me.R_RadLabel5.Size = New System.Drawing.Size(43, 18)
        Me.R_RadLabel5.TabIndex = 12
        Me.R_RadLabel5.Text = "_To"
        '
        'dtpToModule
        '
        Me.dtpToModule.Location = New System.Drawing.Point(248, 75)
        Me.dtpToModule.Name = "dtpToModule"
        Me.dtpToModule.NullText = "No Date Selected"
        Me.dtpToModule.R_ConductorGridSource = Nothing
        Me.dtpToModule.R_ConductorSource = Nothing
        Me.dtpToModule.Size = New System.Drawing.Size(124, 20)
        Me.dtpToModule.TabIndex = 13
        Me.dtpToModule.TabStop = False
        Me.dtpToModule.Value = New Date(CType(0, Long))
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnRefresh.Location = New System.Drawing.Point(422, 74)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.R_ConductorGridSource = Nothing
        Me.btnRefresh.R_ConductorSource = Nothing
        Me.btnRefresh.R_DescriptionId = Nothing
        Me.btnRefresh.R_ResourceId = "_Refresh"
        Me.btnRefresh.Size = New System.Drawing.Size(110, 24)
        Me.btnRefresh.TabIndex = 14
        Me.btnRefresh.Text = "_Refresh"
        '
        'gvLogModule
        '
        Me.gvLogModule.EnableFastScrolling = True
        Me.gvLogModule.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.gvLogModule.Location = New System.Drawing.Point(13, 103)
        '
        '
        '
        Me.gvLogModule.MasterTemplate.AutoGenerateColumns = False
        Me.gvLogModule.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDateTimeColumn1.ExcelExportType = Telerik.WinControls.UI.Export.DisplayFormatType.LongDatePattern
        GridViewDateTimeColumn1.FieldName = "dApproval_Date"
        GridViewDateTimeColumn1.FilteringMode = Telerik.WinControls.UI.GridViewTimeFilteringMode.DateAndTime
        GridViewDateTimeColumn1.FormatString = "{0: M/d/yyyy }"
        GridViewDateTimeColumn1.HeaderText = "dApproval_Date"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.MinWidth = 130
        GridViewDateTimeColumn1.Name = "dApproval_Date"
        GridViewDateTimeColumn1.R_MinDate = New Date(CType(0, Long))
        GridViewDateTimeColumn1.R_ResourceId = "_dApproval_Date"
        GridViewDateTimeColumn1.Width = 130
        GridViewTextBoxColumn1.FieldName = "cApproval_User_Id"
        GridViewTextBoxColumn1.HeaderText = "cApproval_User_Id"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.MinWidth = 130
        GridViewTextBoxColumn1.Name = "cApproval_User_Id"
        GridViewTextBoxColumn1.R_ResourceId = "_cApproval_User_Id"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 130
        GridViewTextBoxColumn2.FieldName = "cReference_No"
        GridViewTextBoxColumn2.HeaderText = "cReference_No"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.MinWidth = 250
        GridViewTextBoxColumn2.Name = "cReference_No"
        GridViewTextBoxColumn2.R_ResourceId = "_cReference_No"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 250
        GridViewTextBoxColumn3.FieldName = "cApproval_Code"
        GridViewTextBoxColumn3.HeaderText = "cApproval_Code"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.MinWidth = 130
        GridViewTextBoxColumn3.Name = "cApproval_Code"
        GridViewTextBoxColumn3.R_ResourceId = "_cApproval_Code"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 130
        GridViewTextBoxColumn4.FieldName = "cApproval_Desc"
        GridViewTextBoxColumn4.HeaderText = "cApproval_Desc"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.MinWidth = 200
        GridViewTextBoxColumn4.Name = "cApproval_Desc"
        GridViewTextBoxColumn4.R_ResourceId = "_cApproval_Desc"
        GridViewTextBoxColumn4.R_UDT = Nothing
        GridViewTextBoxColumn4.Width = 200
        GridViewTextBoxColumn5.FieldName = "cReason_Code"
        GridViewTextBoxColumn5.HeaderText = "cReason_Code"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.MinWidth = 200
        GridViewTextBoxColumn5.Name = "cReason_Code"
        GridViewTextBoxColumn5.R_ResourceId = "_cReason_Code"
        GridViewTextBoxColumn5.R_UDT = Nothing
        GridViewTextBoxColumn5.Width = 200
        GridViewTextBoxColumn6.FieldName = "cReason_Desc"
        GridViewTextBoxColumn6.HeaderText = "cReason_Desc"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.Name = "cReason_Desc"
        GridViewTextBoxColumn6.R_ResourceId = "_cReason_Desc"
        GridViewTextBoxColumn6.R_UDT = Nothing
        GridViewTextBoxColumn6.Width = 198
        Me.gvLogModule.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDateTimeColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6})
        Me.gvLogModule.MasterTemplate.DataSource = Me.bsLogModule
        Me.gvLogModule.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvLogModule.MasterTemplate.EnableFiltering = True
        Me.gvLogModule.MasterTemplate.EnableGrouping = False
        Me.gvLogModule.MasterTemplate.ShowFilteringRow = False
        Me.gvLogModule.MasterTemplate.ShowGroupedColumns = True
        Me.gvLogModule.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvLogModule.Name = "gvLogModule"
        Me.gvLogModule.R_ConductorGridSource = Me.cndModule
        Me.gvLogModule.R_ConductorSource = Nothing
        Me.gvLogModule.R_DataAdded = False
        Me.gvLogModule.R_NewRowText = Nothing
        Me.gvLogModule.ShowHeaderCellButtons = True
        Me.gvLogModule.Size = New System.Drawing.Size(1252, 460)
        Me.gvLogModule.TabIndex = 15
        Me.gvLogModule.Text = "R_RadGridView1"
        '
        'bsLogModule
        '
        Me.bsLogModule.DataSource = GetType(GSI01100Common.GSI01100StreamingDTO)
        '
        'cndModule
        '
        Me.cndModule.R_ConductorParent = Nothing
        Me.cndModule.R_IsHeader = True
        Me.cndModule.R_RadGroupBox = Nothing
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'GSI01100
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.gvLogModule)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.dtpToModule)
        Me.Controls.Add(Me.R_RadLabel5)
        Me.Controls.Add(Me.dtpFromModule)
        Me.Controls.Add(Me.txtUserDesc)
        Me.Controls.Add(Me.txtActivityDesc)
        Me.Controls.Add(Me.btnLookUser)
        Me.Controls.Add(Me.btnLookActivity)
        Me.Controls.Add(Me.txtUserCode)
        Me.Controls.Add(Me.txtActivityCode)
        Me.Controls.Add(Me.ddlModule)
        Me.Controls.Add(Me.R_RadLabel4)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GSI01100"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsModuleCombobox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActivityCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookActivity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActivityDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFromModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpToModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLogModule.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLogModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsLogModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cndModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PredefinedDock As R_FrontEnd.R_PredefinedDock
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents ddlModule As R_FrontEnd.R_RadDropDownList
    Friend WithEvents txtActivityCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUserCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookActivity As R_FrontEnd.R_LookUp
    Friend WithEvents btnLookUser As R_FrontEnd.R_LookUp
    Friend WithEvents txtActivityDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUserDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents dtpFromModule As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents dtpToModule As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents btnRefresh As R_FrontEnd.R_RadButton
    Friend WithEvents gvLogModule As R_FrontEnd.R_RadGridView
    Friend WithEvents cndModule As R_FrontEnd.R_ConductorGrid
    Friend WithEvents bsLogModule As System.Windows.Forms.BindingSource
    Friend WithEvents bsModuleCombobox As System.Windows.Forms.BindingSource
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
End Class
