<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSI00200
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
        Dim DateColumn1 As R_FrontEnd.R_GridViewDateTimeColumn = New R_FrontEnd.R_GridViewDateTimeColumn()
        Dim TextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim TextBoxColumn15 As R_FrontEnd.R_GridViewTextBoxMultilineColumn = New R_FrontEnd.R_GridViewTextBoxMultilineColumn()
        Dim TextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim TextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim TextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxMultilineColumn = New R_FrontEnd.R_GridViewTextBoxMultilineColumn()
        Dim TextBoxColumn5 As R_FrontEnd.R_GridViewTextBoxMultilineColumn = New R_FrontEnd.R_GridViewTextBoxMultilineColumn()
        Me.Panel_1 = New R_FrontEnd.R_RadPanel()
        Me.BtnRefresh = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtProgramdesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookupProgram = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtProgramId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.cmbModule = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.BsModule = New System.Windows.Forms.BindingSource(Me.components)
        Me.DtpTo = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.DtpForm = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.GroupBoxChangesLog = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.GvGridGSI00200 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.BsGrid = New System.Windows.Forms.BindingSource(Me.components)
        Me.ErrorProvider = New R_FrontEnd.R_ErrorProvider(Me.components)
        CType(Me.Panel_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_1.SuspendLayout()
        CType(Me.BtnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgramdesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgramId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BsModule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupBoxChangesLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxChangesLog.SuspendLayout()
        CType(Me.GvGridGSI00200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GvGridGSI00200.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_1
        '
        Me.Panel_1.Controls.Add(Me.BtnRefresh)
        Me.Panel_1.Controls.Add(Me.txtProgramdesc)
        Me.Panel_1.Controls.Add(Me.btnLookupProgram)
        Me.Panel_1.Controls.Add(Me.txtProgramId)
        Me.Panel_1.Controls.Add(Me.cmbModule)
        Me.Panel_1.Controls.Add(Me.DtpTo)
        Me.Panel_1.Controls.Add(Me.R_RadLabel4)
        Me.Panel_1.Controls.Add(Me.DtpForm)
        Me.Panel_1.Controls.Add(Me.R_RadLabel3)
        Me.Panel_1.Controls.Add(Me.R_RadLabel2)
        Me.Panel_1.Controls.Add(Me.R_RadLabel1)
        Me.Panel_1.Location = New System.Drawing.Point(21, 12)
        Me.Panel_1.Name = "Panel_1"
        '
        '
        '
        Me.Panel_1.R_ConductorGridSource = Nothing
        Me.Panel_1.R_ConductorSource = Nothing
        Me.Panel_1.Size = New System.Drawing.Size(1235, 114)
        Me.Panel_1.TabIndex = 0
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Location = New System.Drawing.Point(434, 60)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.R_ConductorGridSource = Nothing
        Me.BtnRefresh.R_ConductorSource = Nothing
        Me.BtnRefresh.R_DescriptionId = Nothing
        Me.BtnRefresh.R_ResourceId = "_Refresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(110, 24)
        Me.BtnRefresh.TabIndex = 5
        Me.BtnRefresh.Text = "Refresh"
        '
        'txtProgramdesc
        '
        Me.txtProgramdesc.Enabled = False
        Me.txtProgramdesc.Location = New System.Drawing.Point(305, 37)
        Me.txtProgramdesc.Name = "txtProgramdesc"
        Me.txtProgramdesc.R_ConductorGridSource = Nothing
        Me.txtProgramdesc.R_ConductorSource = Nothing
        Me.txtProgramdesc.R_UDT = Nothing
        Me.txtProgramdesc.Size = New System.Drawing.Size(324, 20)
        Me.txtProgramdesc.TabIndex = 16
        '
        'btnLookupProgram
        '
        Me.btnLookupProgram.Location = New System.Drawing.Point(275, 37)
        Me.btnLookupProgram.Name = "btnLookupProgram"
        Me.btnLookupProgram.R_ConductorGridSource = Nothing
        Me.btnLookupProgram.R_ConductorSource = Nothing
        Me.btnLookupProgram.R_DescriptionId = Nothing
        Me.btnLookupProgram.R_Field_Description = ""
        Me.btnLookupProgram.R_Field_Value = ""
        Me.btnLookupProgram.R_ResourceId = Nothing
        Me.btnLookupProgram.R_TextBox_Description = Nothing
        Me.btnLookupProgram.R_TextBox_Value = Nothing
        Me.btnLookupProgram.R_Title = Nothing
        Me.btnLookupProgram.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupProgram.TabIndex = 2
        Me.btnLookupProgram.Text = "..."
        '
        'txtProgramId
        '
        Me.txtProgramId.Location = New System.Drawing.Point(129, 37)
        Me.txtProgramId.Name = "txtProgramId"
        Me.txtProgramId.R_ConductorGridSource = Nothing
        Me.txtProgramId.R_ConductorSource = Nothing
        Me.txtProgramId.R_UDT = Nothing
        Me.txtProgramId.Size = New System.Drawing.Size(146, 20)
        Me.txtProgramId.TabIndex = 1
        '
        'cmbModule
        '
        Me.cmbModule.DataSource = Me.BsModule
        Me.cmbModule.DisplayMember = "cDescModule"
        Me.cmbModule.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbModule.Location = New System.Drawing.Point(129, 14)
        Me.cmbModule.Name = "cmbModule"
        Me.cmbModule.R_ConductorGridSource = Nothing
        Me.cmbModule.R_ConductorSource = Nothing
        Me.cmbModule.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.cmbModule.Size = New System.Drawing.Size(146, 20)
        Me.cmbModule.TabIndex = 0
        Me.cmbModule.ValueMember = "cCodeModule"
        '
        'BsModule
        '
        Me.BsModule.DataSource = GetType(GSI00200Common.GSI00200StreamingDTO)
        '
        'DtpTo
        '
        Me.DtpTo.Location = New System.Drawing.Point(295, 62)
        Me.DtpTo.Name = "DtpTo"
        Me.DtpTo.NullText = "No date selected"
        Me.DtpTo.R_ConductorGridSource = Nothing
        Me.DtpTo.R_ConductorSource = Nothing
        Me.DtpTo.Size = New System.Drawing.Size(117, 20)
        Me.DtpTo.TabIndex = 4
        Me.DtpTo.TabStop = False
        Me.DtpTo.Value = New Date(CType(0, Long))
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(252, 63)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel4.R_ResourceId = "_To"
        Me.R_RadLabel4.Size = New System.Drawing.Size(47, 18)
        Me.R_RadLabel4.TabIndex = 4
        Me.R_RadLabel4.Text = "_To"
        '
        'DtpForm
        '
        Me.DtpForm.Location = New System.Drawing.Point(129, 62)
        Me.DtpForm.Name = "DtpForm"
        Me.DtpForm.NullText = "No date selected"
        Me.DtpForm.R_ConductorGridSource = Nothing
        Me.DtpForm.R_ConductorSource = Nothing
        Me.DtpForm.Size = New System.Drawing.Size(117, 20)
        Me.DtpForm.TabIndex = 3
        Me.DtpForm.TabStop = False
        Me.DtpForm.Value = New Date(CType(0, Long))
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(23, 64)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel3.R_ResourceId = "_From"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 2
        Me.R_RadLabel3.Text = "_From"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(23, 40)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel2.R_ResourceId = "_Program"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "_Program"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(23, 16)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel1.R_ResourceId = "_Module"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_Module"
        '
        'GroupBoxChangesLog
        '
        Me.GroupBoxChangesLog.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.GroupBoxChangesLog.Controls.Add(Me.GvGridGSI00200)
        Me.GroupBoxChangesLog.HeaderText = "_ChangesLog"
        Me.GroupBoxChangesLog.Location = New System.Drawing.Point(21, 141)
        Me.GroupBoxChangesLog.Name = "GroupBoxChangesLog"
        Me.GroupBoxChangesLog.R_ConductorGridSource = Nothing
        Me.GroupBoxChangesLog.R_ConductorSource = Nothing
        Me.GroupBoxChangesLog.R_ResourceId = "_ChangesLog"
        Me.GroupBoxChangesLog.Size = New System.Drawing.Size(1235, 371)
        Me.GroupBoxChangesLog.TabIndex = 2
        Me.GroupBoxChangesLog.Text = "_ChangesLog"
        '
        'GvGridGSI00200
        '
        Me.GvGridGSI00200.Location = New System.Drawing.Point(23, 33)
        '
        '
        '
        Me.GvGridGSI00200.MasterTemplate.AutoGenerateColumns = False
        Me.GvGridGSI00200.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        DateColumn1.ExcelExportType = Telerik.WinControls.UI.Export.DisplayFormatType.FormatString
        DateColumn1.FieldName = "dAuditDate"
        DateColumn1.FilteringMode = Telerik.WinControls.UI.GridViewTimeFilteringMode.Value
        DateColumn1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        DateColumn1.FormatString = "{0: M/d/yyyy h:mm tt }"
        DateColumn1.HeaderText = "dAuditDate"
        DateColumn1.IsAutoGenerated = True
        DateColumn1.MinWidth = 150
        DateColumn1.Name = "dAuditDate"
        DateColumn1.R_ResourceId = "dAuditDate"
        DateColumn1.Width = 150
        TextBoxColumn1.FieldName = "cUserId"
        TextBoxColumn1.HeaderText = "cUserId"
        TextBoxColumn1.IsAutoGenerated = True
        TextBoxColumn1.MinWidth = 80
        TextBoxColumn1.Name = "cUserId"
        TextBoxColumn1.R_ResourceId = "cUserId"
        TextBoxColumn1.R_UDT = Nothing
        TextBoxColumn1.Width = 80
        TextBoxColumn15.FieldName = "cReference"
        TextBoxColumn15.HeaderText = "cReference"
        TextBoxColumn15.MinWidth = 250
        TextBoxColumn15.Multiline = True
        TextBoxColumn15.Name = "cReference1"
        TextBoxColumn15.R_EnableADD = False
        TextBoxColumn15.R_EnableEDIT = False
        TextBoxColumn15.R_ResourceId = "cReference"
        TextBoxColumn15.R_UDT = Nothing
        TextBoxColumn15.ReadOnly = True
        TextBoxColumn15.Width = 250
        TextBoxColumn15.WrapText = True
        TextBoxColumn2.FieldName = "cActionFlag"
        TextBoxColumn2.HeaderText = "cActionFlag"
        TextBoxColumn2.IsAutoGenerated = True
        TextBoxColumn2.MinWidth = 80
        TextBoxColumn2.Name = "cActionFlag"
        TextBoxColumn2.R_ResourceId = "cActionFlag"
        TextBoxColumn2.R_UDT = Nothing
        TextBoxColumn2.Width = 113
        TextBoxColumn3.FieldName = "cFieldId"
        TextBoxColumn3.HeaderText = "cField_Name"
        TextBoxColumn3.IsAutoGenerated = True
        TextBoxColumn3.MinWidth = 250
        TextBoxColumn3.Multiline = True
        TextBoxColumn3.Name = "cField_Name"
        TextBoxColumn3.R_ResourceId = "cField_Name"
        TextBoxColumn3.R_UDT = Nothing
        TextBoxColumn3.Width = 250
        TextBoxColumn4.FieldName = "cOldValue"
        TextBoxColumn4.HeaderText = "cOldValue"
        TextBoxColumn4.MinWidth = 200
        TextBoxColumn4.Multiline = True
        TextBoxColumn4.Name = "cOldValue"
        TextBoxColumn4.R_EnableADD = False
        TextBoxColumn4.R_EnableEDIT = False
        TextBoxColumn4.R_ResourceId = "cOldValue"
        TextBoxColumn4.R_UDT = Nothing
        TextBoxColumn4.ReadOnly = True
        TextBoxColumn4.Width = 200
        TextBoxColumn4.WrapText = True
        TextBoxColumn5.FieldName = "cNewValue"
        TextBoxColumn5.HeaderText = "cNewValue"
        TextBoxColumn5.MinWidth = 200
        TextBoxColumn5.Multiline = True
        TextBoxColumn5.Name = "cNewValue"
        TextBoxColumn5.R_EnableADD = False
        TextBoxColumn5.R_EnableEDIT = False
        TextBoxColumn5.R_ResourceId = "cNewValue"
        TextBoxColumn5.R_UDT = Nothing
        TextBoxColumn5.ReadOnly = True
        TextBoxColumn5.Width = 200
        TextBoxColumn5.WrapText = True
        Me.GvGridGSI00200.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {DateColumn1, TextBoxColumn1, TextBoxColumn15, TextBoxColumn2, TextBoxColumn3, TextBoxColumn4, TextBoxColumn5})
        Me.GvGridGSI00200.MasterTemplate.DataSource = Me.BsGrid
        Me.GvGridGSI00200.MasterTemplate.EnableAlternatingRowColor = True
        Me.GvGridGSI00200.MasterTemplate.EnableFiltering = True
        Me.GvGridGSI00200.MasterTemplate.EnableGrouping = False
        Me.GvGridGSI00200.MasterTemplate.ShowFilteringRow = False
        Me.GvGridGSI00200.MasterTemplate.ShowGroupedColumns = True
        Me.GvGridGSI00200.MasterTemplate.ShowHeaderCellButtons = True
        Me.GvGridGSI00200.Name = "GvGridGSI00200"
        Me.GvGridGSI00200.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.GvGridGSI00200.R_ConductorGridSource = Nothing
        Me.GvGridGSI00200.R_ConductorSource = Nothing
        Me.GvGridGSI00200.R_DataAdded = False
        Me.GvGridGSI00200.R_NewRowText = Nothing
        Me.GvGridGSI00200.ShowHeaderCellButtons = True
        Me.GvGridGSI00200.Size = New System.Drawing.Size(1198, 333)
        Me.GvGridGSI00200.TabIndex = 0
        Me.GvGridGSI00200.Text = " "
        '
        'BsGrid
        '
        Me.BsGrid.DataSource = GetType(GSI00200Common.GSI00200StreamingDTO)
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        Me.ErrorProvider.R_ConductorSource = Nothing
        '
        'GSI00200
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.GroupBoxChangesLog)
        Me.Controls.Add(Me.Panel_1)
        Me.Name = "GSI00200"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.Panel_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_1.ResumeLayout(False)
        Me.Panel_1.PerformLayout()
        CType(Me.BtnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgramdesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgramId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BsModule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupBoxChangesLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxChangesLog.ResumeLayout(False)
        CType(Me.GvGridGSI00200.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GvGridGSI00200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_1 As R_FrontEnd.R_RadPanel
    Friend WithEvents DtpTo As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents DtpForm As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbModule As R_FrontEnd.R_RadDropDownList
    Friend WithEvents txtProgramId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtProgramdesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookupProgram As R_FrontEnd.R_LookUp
    Friend WithEvents BtnRefresh As R_FrontEnd.R_RadButton
    Friend WithEvents GroupBoxChangesLog As R_FrontEnd.R_RadGroupBox
    Friend WithEvents GvGridGSI00200 As R_FrontEnd.R_RadGridView
    Friend WithEvents BsGrid As System.Windows.Forms.BindingSource
    Friend WithEvents BsModule As System.Windows.Forms.BindingSource
    Friend WithEvents ErrorProvider As R_FrontEnd.R_ErrorProvider
End Class
