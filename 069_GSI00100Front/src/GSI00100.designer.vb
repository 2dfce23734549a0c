<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSI00100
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
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As R_FrontEnd.R_GridViewDateTimeColumn = New R_FrontEnd.R_GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn11 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.cmbGroup = New R_FrontEnd.R_RadCheckedDropDownList()
        Me.bsCmbGroup = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbByField = New R_FrontEnd.R_RadCheckedDropDownList()
        Me.bsCmbByField = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbUser = New R_FrontEnd.R_RadCheckedDropDownList()
        Me.bsCmbUser = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbAction = New R_FrontEnd.R_RadCheckedDropDownList()
        Me.bsCmbAction = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbProgram = New R_FrontEnd.R_RadCheckedDropDownList()
        Me.bsCmbProgram = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbByField = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbDate = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.dtpFrom = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.dtpTo = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.cbUser = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbAction = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbProgram = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.btnView = New R_FrontEnd.R_RadButton(Me.components)
        Me.grpBoxFilter = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.grpBoxResult = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.gvResult = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvResult = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGridResult = New R_FrontEnd.R_ConductorGrid(Me.components)
        CType(Me.cmbGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbByField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbByField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbByField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbAction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBoxFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxFilter.SuspendLayout()
        CType(Me.grpBoxResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxResult.SuspendLayout()
        CType(Me.gvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvResult.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGridResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbGroup
        '
        Me.cmbGroup.DataSource = Me.bsCmbGroup
        Me.cmbGroup.DisplayMember = "CVALUE"
        Me.cmbGroup.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbGroup.Location = New System.Drawing.Point(114, 28)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.R_ConductorGridSource = Nothing
        Me.cmbGroup.R_ConductorSource = Nothing
        Me.cmbGroup.Size = New System.Drawing.Size(125, 24)
        Me.cmbGroup.TabIndex = 5
        Me.cmbGroup.ValueMember = "CCODE"
        '
        'bsCmbGroup
        '
        Me.bsCmbGroup.DataSource = GetType(GSI00100Front.GSI00100StreamingServiceRef.CmbDTO)
        '
        'cmbByField
        '
        Me.cmbByField.DataSource = Me.bsCmbByField
        Me.cmbByField.DisplayMember = "CVALUE"
        Me.cmbByField.Location = New System.Drawing.Point(114, 59)
        Me.cmbByField.Name = "cmbByField"
        Me.cmbByField.R_ConductorGridSource = Nothing
        Me.cmbByField.R_ConductorSource = Nothing
        Me.cmbByField.Size = New System.Drawing.Size(125, 24)
        Me.cmbByField.TabIndex = 6
        Me.cmbByField.ValueMember = "CCODE"
        '
        'bsCmbByField
        '
        Me.bsCmbByField.DataSource = GetType(GSI00100Front.GSI00100StreamingServiceRef.CmbDTO)
        '
        'cmbUser
        '
        Me.cmbUser.DataSource = Me.bsCmbUser
        Me.cmbUser.DisplayMember = "CVALUE"
        Me.cmbUser.Location = New System.Drawing.Point(578, 28)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.R_ConductorGridSource = Nothing
        Me.cmbUser.R_ConductorSource = Nothing
        Me.cmbUser.Size = New System.Drawing.Size(125, 24)
        Me.cmbUser.TabIndex = 7
        Me.cmbUser.ValueMember = "CCODE"
        '
        'bsCmbUser
        '
        Me.bsCmbUser.DataSource = GetType(GSI00100Front.GSI00100StreamingServiceRef.CmbDTO)
        '
        'cmbAction
        '
        Me.cmbAction.DataSource = Me.bsCmbAction
        Me.cmbAction.DisplayMember = "CVALUE"
        Me.cmbAction.Location = New System.Drawing.Point(578, 58)
        Me.cmbAction.Name = "cmbAction"
        Me.cmbAction.R_ConductorGridSource = Nothing
        Me.cmbAction.R_ConductorSource = Nothing
        Me.cmbAction.Size = New System.Drawing.Size(125, 24)
        Me.cmbAction.TabIndex = 8
        Me.cmbAction.ValueMember = "CCODE"
        '
        'bsCmbAction
        '
        Me.bsCmbAction.DataSource = GetType(GSI00100Front.GSI00100StreamingServiceRef.CmbDTO)
        '
        'cmbProgram
        '
        Me.cmbProgram.DataSource = Me.bsCmbProgram
        Me.cmbProgram.DisplayMember = "CVALUE"
        Me.cmbProgram.Location = New System.Drawing.Point(578, 88)
        Me.cmbProgram.Name = "cmbProgram"
        Me.cmbProgram.R_ConductorGridSource = Nothing
        Me.cmbProgram.R_ConductorSource = Nothing
        Me.cmbProgram.Size = New System.Drawing.Size(125, 24)
        Me.cmbProgram.TabIndex = 9
        Me.cmbProgram.ValueMember = "CCODE"
        '
        'bsCmbProgram
        '
        Me.bsCmbProgram.DataSource = GetType(GSI00100Front.GSI00100StreamingServiceRef.CmbDTO)
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(19, 34)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Label
        Me.R_RadLabel1.R_ResourceId = "_Group"
        Me.R_RadLabel1.Size = New System.Drawing.Size(59, 18)
        Me.R_RadLabel1.TabIndex = 10
        Me.R_RadLabel1.Text = "Group"
        '
        'cbByField
        '
        Me.cbByField.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbByField.Location = New System.Drawing.Point(19, 65)
        Me.cbByField.Name = "cbByField"
        Me.cbByField.R_ConductorGridSource = Nothing
        Me.cbByField.R_ConductorSource = Nothing
        Me.cbByField.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Label
        Me.cbByField.R_ResourceId = "_ByField"
        Me.cbByField.Size = New System.Drawing.Size(60, 18)
        Me.cbByField.TabIndex = 11
        Me.cbByField.Text = "By Field"
        '
        'cbDate
        '
        Me.cbDate.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbDate.Location = New System.Drawing.Point(19, 95)
        Me.cbDate.Name = "cbDate"
        Me.cbDate.R_ConductorGridSource = Nothing
        Me.cbDate.R_ConductorSource = Nothing
        Me.cbDate.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Label
        Me.cbDate.R_ResourceId = "_ByDate"
        Me.cbDate.Size = New System.Drawing.Size(59, 18)
        Me.cbDate.TabIndex = 12
        Me.cbDate.Text = "By Date"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(97, 95)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Label
        Me.R_RadLabel2.R_ResourceId = "_From"
        Me.R_RadLabel2.Size = New System.Drawing.Size(33, 18)
        Me.R_RadLabel2.TabIndex = 13
        Me.R_RadLabel2.Text = "From"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(243, 95)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Label
        Me.R_RadLabel3.R_ResourceId = "_To"
        Me.R_RadLabel3.Size = New System.Drawing.Size(25, 18)
        Me.R_RadLabel3.TabIndex = 14
        Me.R_RadLabel3.Text = "To"
        '
        'dtpFrom
        '
        Me.dtpFrom.Location = New System.Drawing.Point(136, 94)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.NullText = "No date selected"
        Me.dtpFrom.R_ConductorGridSource = Nothing
        Me.dtpFrom.R_ConductorSource = Nothing
        Me.dtpFrom.Size = New System.Drawing.Size(101, 20)
        Me.dtpFrom.TabIndex = 15
        Me.dtpFrom.TabStop = False
        Me.dtpFrom.Text = "6/10/2016"
        Me.dtpFrom.Value = New Date(2016, 6, 10, 11, 26, 52, 165)
        '
        'dtpTo
        '
        Me.dtpTo.Location = New System.Drawing.Point(274, 94)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.NullText = "No date selected"
        Me.dtpTo.R_ConductorGridSource = Nothing
        Me.dtpTo.R_ConductorSource = Nothing
        Me.dtpTo.Size = New System.Drawing.Size(101, 20)
        Me.dtpTo.TabIndex = 16
        Me.dtpTo.TabStop = False
        Me.dtpTo.Text = "6/10/2016"
        Me.dtpTo.Value = New Date(2016, 6, 10, 11, 26, 52, 165)
        '
        'cbUser
        '
        Me.cbUser.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbUser.Location = New System.Drawing.Point(459, 34)
        Me.cbUser.Name = "cbUser"
        Me.cbUser.R_ConductorGridSource = Nothing
        Me.cbUser.R_ConductorSource = Nothing
        Me.cbUser.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Label
        Me.cbUser.R_ResourceId = "_User"
        Me.cbUser.Size = New System.Drawing.Size(44, 18)
        Me.cbUser.TabIndex = 17
        Me.cbUser.Text = "User"
        '
        'cbAction
        '
        Me.cbAction.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbAction.Location = New System.Drawing.Point(459, 64)
        Me.cbAction.Name = "cbAction"
        Me.cbAction.R_ConductorGridSource = Nothing
        Me.cbAction.R_ConductorSource = Nothing
        Me.cbAction.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Label
        Me.cbAction.R_ResourceId = "_Action"
        Me.cbAction.Size = New System.Drawing.Size(53, 18)
        Me.cbAction.TabIndex = 18
        Me.cbAction.Text = "Action"
        '
        'cbProgram
        '
        Me.cbProgram.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbProgram.Location = New System.Drawing.Point(458, 94)
        Me.cbProgram.Name = "cbProgram"
        Me.cbProgram.R_ConductorGridSource = Nothing
        Me.cbProgram.R_ConductorSource = Nothing
        Me.cbProgram.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.R_Label
        Me.cbProgram.R_ResourceId = "_Program"
        Me.cbProgram.Size = New System.Drawing.Size(64, 18)
        Me.cbProgram.TabIndex = 19
        Me.cbProgram.Text = "Program"
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(788, 28)
        Me.btnView.Name = "btnView"
        Me.btnView.R_ConductorGridSource = Nothing
        Me.btnView.R_ConductorSource = Nothing
        Me.btnView.R_DescriptionId = Nothing
        Me.btnView.R_ResourceId = "_ViewLog"
        Me.btnView.Size = New System.Drawing.Size(110, 24)
        Me.btnView.TabIndex = 20
        Me.btnView.Text = "View Log"
        '
        'grpBoxFilter
        '
        Me.grpBoxFilter.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpBoxFilter.Controls.Add(Me.R_RadLabel1)
        Me.grpBoxFilter.Controls.Add(Me.btnView)
        Me.grpBoxFilter.Controls.Add(Me.cmbGroup)
        Me.grpBoxFilter.Controls.Add(Me.cbProgram)
        Me.grpBoxFilter.Controls.Add(Me.cmbByField)
        Me.grpBoxFilter.Controls.Add(Me.cbAction)
        Me.grpBoxFilter.Controls.Add(Me.cmbUser)
        Me.grpBoxFilter.Controls.Add(Me.cbUser)
        Me.grpBoxFilter.Controls.Add(Me.cmbAction)
        Me.grpBoxFilter.Controls.Add(Me.dtpFrom)
        Me.grpBoxFilter.Controls.Add(Me.cmbProgram)
        Me.grpBoxFilter.Controls.Add(Me.dtpTo)
        Me.grpBoxFilter.Controls.Add(Me.cbByField)
        Me.grpBoxFilter.Controls.Add(Me.R_RadLabel3)
        Me.grpBoxFilter.Controls.Add(Me.cbDate)
        Me.grpBoxFilter.Controls.Add(Me.R_RadLabel2)
        Me.grpBoxFilter.HeaderText = "Filter"
        Me.grpBoxFilter.Location = New System.Drawing.Point(12, 12)
        Me.grpBoxFilter.Name = "grpBoxFilter"
        Me.grpBoxFilter.R_ConductorGridSource = Nothing
        Me.grpBoxFilter.R_ConductorSource = Nothing
        Me.grpBoxFilter.R_ResourceId = "_FilterBy"
        Me.grpBoxFilter.Size = New System.Drawing.Size(941, 128)
        Me.grpBoxFilter.TabIndex = 21
        Me.grpBoxFilter.Text = "Filter"
        '
        'grpBoxResult
        '
        Me.grpBoxResult.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpBoxResult.Controls.Add(Me.gvResult)
        Me.grpBoxResult.HeaderText = "Result"
        Me.grpBoxResult.Location = New System.Drawing.Point(12, 146)
        Me.grpBoxResult.Name = "grpBoxResult"
        Me.grpBoxResult.R_ConductorGridSource = Nothing
        Me.grpBoxResult.R_ConductorSource = Nothing
        Me.grpBoxResult.R_ResourceId = "_Result"
        Me.grpBoxResult.Size = New System.Drawing.Size(1253, 417)
        Me.grpBoxResult.TabIndex = 22
        Me.grpBoxResult.Text = "Result"
        '
        'gvResult
        '
        Me.gvResult.Location = New System.Drawing.Point(19, 21)
        '
        'gvResult.MasterTemplate
        '
        Me.gvResult.MasterTemplate.AllowAddNewRow = False
        Me.gvResult.MasterTemplate.AllowDeleteRow = False
        Me.gvResult.MasterTemplate.AllowEditRow = False
        Me.gvResult.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "CRECID"
        GridViewTextBoxColumn1.HeaderText = "CRECID"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.MinWidth = 150
        GridViewTextBoxColumn1.Name = "CRECID"
        GridViewTextBoxColumn1.R_ResourceId = "CRECID"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "CCOMPANY_ID"
        GridViewTextBoxColumn2.HeaderText = "CCOMPANY_ID"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.MinWidth = 100
        GridViewTextBoxColumn2.Name = "CCOMPANY_ID"
        GridViewTextBoxColumn2.R_ResourceId = "CCOMPANY_ID"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn3.FieldName = "CTABLE_ID"
        GridViewTextBoxColumn3.HeaderText = "CTABLE_ID"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.MinWidth = 100
        GridViewTextBoxColumn3.Name = "CTABLE_ID"
        GridViewTextBoxColumn3.R_ResourceId = "CTABLE_ID"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 100
        GridViewTextBoxColumn4.FieldName = "CTABLE_NAME"
        GridViewTextBoxColumn4.HeaderText = "CTABLE_NAME"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.MinWidth = 100
        GridViewTextBoxColumn4.Name = "CTABLE_NAME"
        GridViewTextBoxColumn4.R_ResourceId = "CTABLE_NAME"
        GridViewTextBoxColumn4.R_UDT = Nothing
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn5.FieldName = "CPROGRAM_ID"
        GridViewTextBoxColumn5.HeaderText = "CPROGRAM_ID"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.MinWidth = 100
        GridViewTextBoxColumn5.Name = "CPROGRAM_ID"
        GridViewTextBoxColumn5.R_ResourceId = "CPROGRAM_ID"
        GridViewTextBoxColumn5.R_UDT = Nothing
        GridViewTextBoxColumn5.Width = 100
        GridViewTextBoxColumn6.FieldName = "CUSER_ID"
        GridViewTextBoxColumn6.HeaderText = "CUSER_ID"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.MinWidth = 100
        GridViewTextBoxColumn6.Name = "CUSER_ID"
        GridViewTextBoxColumn6.R_ResourceId = "CUSER_ID"
        GridViewTextBoxColumn6.R_UDT = Nothing
        GridViewTextBoxColumn6.Width = 100
        GridViewTextBoxColumn7.FieldName = "CUSER_NAME"
        GridViewTextBoxColumn7.HeaderText = "CUSER_NAME"
        GridViewTextBoxColumn7.IsAutoGenerated = True
        GridViewTextBoxColumn7.MinWidth = 100
        GridViewTextBoxColumn7.Name = "CUSER_NAME"
        GridViewTextBoxColumn7.R_ResourceId = "CUSER_NAME"
        GridViewTextBoxColumn7.R_UDT = Nothing
        GridViewTextBoxColumn7.Width = 100
        GridViewTextBoxColumn8.FieldName = "CACTION_FLAG"
        GridViewTextBoxColumn8.HeaderText = "CACTION_FLAG"
        GridViewTextBoxColumn8.IsAutoGenerated = True
        GridViewTextBoxColumn8.MinWidth = 50
        GridViewTextBoxColumn8.Name = "CACTION_FLAG"
        GridViewTextBoxColumn8.R_ResourceId = "CACTION_FLAG"
        GridViewTextBoxColumn8.R_UDT = Nothing
        GridViewTextBoxColumn8.Width = 57
        GridViewTextBoxColumn9.FieldName = "CINFO_VALUE"
        GridViewTextBoxColumn9.HeaderText = "CINFO_VALUE"
        GridViewTextBoxColumn9.IsAutoGenerated = True
        GridViewTextBoxColumn9.MinWidth = 150
        GridViewTextBoxColumn9.Name = "CINFO_VALUE"
        GridViewTextBoxColumn9.R_ResourceId = "CINFO_VALUE"
        GridViewTextBoxColumn9.R_UDT = Nothing
        GridViewTextBoxColumn9.Width = 150
        GridViewDateTimeColumn1.ExcelExportType = Telerik.WinControls.UI.Export.DisplayFormatType.Date
        GridViewDateTimeColumn1.FieldName = "DAUDIT_DATE"
        GridViewDateTimeColumn1.FilteringMode = Telerik.WinControls.UI.GridViewTimeFilteringMode.Date
        GridViewDateTimeColumn1.FormatString = "{0: M/d/yyyy }"
        GridViewDateTimeColumn1.HeaderText = "DAUDIT_DATE"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.MinWidth = 100
        GridViewDateTimeColumn1.Name = "DAUDIT_DATE"
        GridViewDateTimeColumn1.R_ResourceId = "DAUDIT_DATE"
        GridViewDateTimeColumn1.Width = 100
        GridViewTextBoxColumn11.FieldName = "CFIELD_ID"
        GridViewTextBoxColumn11.HeaderText = "CFIELD_ID"
        GridViewTextBoxColumn11.IsAutoGenerated = True
        GridViewTextBoxColumn11.MinWidth = 100
        GridViewTextBoxColumn11.Name = "CFIELD_ID"
        GridViewTextBoxColumn11.R_ResourceId = "CFIELD_ID"
        GridViewTextBoxColumn11.R_UDT = Nothing
        GridViewTextBoxColumn11.Width = 100
        GridViewTextBoxColumn12.FieldName = "CFIELD_NAME"
        GridViewTextBoxColumn12.HeaderText = "CFIELD_NAME"
        GridViewTextBoxColumn12.IsAutoGenerated = True
        GridViewTextBoxColumn12.MinWidth = 100
        GridViewTextBoxColumn12.Name = "CFIELD_NAME"
        GridViewTextBoxColumn12.R_ResourceId = "CFIELD_NAME"
        GridViewTextBoxColumn12.R_UDT = Nothing
        GridViewTextBoxColumn12.Width = 100
        GridViewTextBoxColumn13.FieldName = "COLD_VALUE"
        GridViewTextBoxColumn13.HeaderText = "COLD_VALUE"
        GridViewTextBoxColumn13.IsAutoGenerated = True
        GridViewTextBoxColumn13.MinWidth = 100
        GridViewTextBoxColumn13.Name = "COLD_VALUE"
        GridViewTextBoxColumn13.R_ResourceId = "COLD_VALUE"
        GridViewTextBoxColumn13.R_UDT = Nothing
        GridViewTextBoxColumn13.Width = 100
        GridViewTextBoxColumn14.FieldName = "CNEW_VALUE"
        GridViewTextBoxColumn14.HeaderText = "CNEW_VALUE"
        GridViewTextBoxColumn14.IsAutoGenerated = True
        GridViewTextBoxColumn14.MinWidth = 100
        GridViewTextBoxColumn14.Name = "CNEW_VALUE"
        GridViewTextBoxColumn14.R_ResourceId = "CNEW_VALUE"
        GridViewTextBoxColumn14.R_UDT = Nothing
        GridViewTextBoxColumn14.Width = 100
        Me.gvResult.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewDateTimeColumn1, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14})
        Me.gvResult.MasterTemplate.DataSource = Me.bsGvResult
        Me.gvResult.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvResult.MasterTemplate.EnableFiltering = True
        Me.gvResult.MasterTemplate.EnableGrouping = False
        Me.gvResult.MasterTemplate.ShowFilteringRow = False
        Me.gvResult.MasterTemplate.ShowGroupedColumns = True
        Me.gvResult.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvResult.Name = "gvResult"
        Me.gvResult.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvResult.R_ConductorGridSource = Me.conGridResult
        Me.gvResult.R_ConductorSource = Nothing
        Me.gvResult.R_DataAdded = False
        Me.gvResult.R_NewRowText = Nothing
        Me.gvResult.ShowHeaderCellButtons = True
        Me.gvResult.Size = New System.Drawing.Size(1229, 391)
        Me.gvResult.TabIndex = 0
        Me.gvResult.Text = "R_RadGridView1"
        '
        'bsGvResult
        '
        Me.bsGvResult.DataSource = GetType(GSI00100Common.GSI00100DTOnon)
        '
        'conGridResult
        '
        Me.conGridResult.R_ConductorParent = Nothing
        Me.conGridResult.R_IsHeader = True
        Me.conGridResult.R_RadGroupBox = Nothing
        '
        'GSI00100
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.grpBoxResult)
        Me.Controls.Add(Me.grpBoxFilter)
        Me.Name = "GSI00100"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.cmbGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbByField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbByField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbByField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbAction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBoxFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxFilter.ResumeLayout(False)
        Me.grpBoxFilter.PerformLayout()
        CType(Me.grpBoxResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxResult.ResumeLayout(False)
        CType(Me.gvResult.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGridResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bsCmbGroup As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbByField As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbUser As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbAction As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbProgram As System.Windows.Forms.BindingSource
    Friend WithEvents cmbGroup As R_FrontEnd.R_RadCheckedDropDownList
    Friend WithEvents cmbByField As R_FrontEnd.R_RadCheckedDropDownList
    Friend WithEvents cmbUser As R_FrontEnd.R_RadCheckedDropDownList
    Friend WithEvents cmbAction As R_FrontEnd.R_RadCheckedDropDownList
    Friend WithEvents cmbProgram As R_FrontEnd.R_RadCheckedDropDownList
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbByField As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbDate As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents dtpFrom As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents dtpTo As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents cbUser As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbAction As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbProgram As R_FrontEnd.R_RadCheckBox
    Friend WithEvents btnView As R_FrontEnd.R_RadButton
    Friend WithEvents grpBoxFilter As R_FrontEnd.R_RadGroupBox
    Friend WithEvents grpBoxResult As R_FrontEnd.R_RadGroupBox
    Friend WithEvents gvResult As R_FrontEnd.R_RadGridView
    Friend WithEvents bsGvResult As System.Windows.Forms.BindingSource
    Friend WithEvents conGridResult As R_FrontEnd.R_ConductorGrid
End Class
