<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01030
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
        Dim GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxColumn = New R_FrontEnd.R_GridViewCheckBoxColumn()
        Dim GridViewDecimalColumn1 As R_FrontEnd.R_GridViewDecimalColumn = New R_FrontEnd.R_GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As R_FrontEnd.R_GridViewDecimalColumn = New R_FrontEnd.R_GridViewDecimalColumn()
        Dim GridViewDateTimeColumn1 As R_FrontEnd.R_GridViewDateTimeColumn = New R_FrontEnd.R_GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtTransCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.bsDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtTransName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.gvTransParam = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGSM01030List = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGridList = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.popUpUpload = New R_FrontEnd.R_PopUp(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTransParam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTransParam.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGSM01030List, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGridList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(23, 23)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Default
        Me.R_RadLabel1.R_ResourceId = "_Transaction Code"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_Transaction Code"
        '
        'txtTransCode
        '
        Me.txtTransCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_cTransactionCode", True))
        Me.txtTransCode.Enabled = False
        Me.txtTransCode.Location = New System.Drawing.Point(140, 20)
        Me.txtTransCode.Name = "txtTransCode"
        Me.txtTransCode.R_ConductorGridSource = Nothing
        Me.txtTransCode.R_ConductorSource = Nothing
        Me.txtTransCode.R_UDT = Nothing
        Me.txtTransCode.Size = New System.Drawing.Size(146, 20)
        Me.txtTransCode.TabIndex = 1
        Me.txtTransCode.TabStop = False
        '
        'bsDetail
        '
        Me.bsDetail.DataSource = GetType(GSM01000Front.GSM01030ServiceRef.GSM01030ParamDTO)
        '
        'txtTransName
        '
        Me.txtTransName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_cTransactionName", True))
        Me.txtTransName.Enabled = False
        Me.txtTransName.Location = New System.Drawing.Point(300, 20)
        Me.txtTransName.Name = "txtTransName"
        Me.txtTransName.R_ConductorGridSource = Nothing
        Me.txtTransName.R_ConductorSource = Nothing
        Me.txtTransName.R_UDT = Nothing
        Me.txtTransName.Size = New System.Drawing.Size(565, 20)
        Me.txtTransName.TabIndex = 2
        Me.txtTransName.TabStop = False
        '
        'gvTransParam
        '
        Me.gvTransParam.Location = New System.Drawing.Point(13, 67)
        '
        'gvTransParam
        '
        Me.gvTransParam.MasterTemplate.AllowAddNewRow = False
        Me.gvTransParam.MasterTemplate.AllowDeleteRow = False
        Me.gvTransParam.MasterTemplate.AutoGenerateColumns = False
        Me.gvTransParam.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "_cCode"
        GridViewTextBoxColumn1.HeaderText = "_cCode"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.MinWidth = 80
        GridViewTextBoxColumn1.Name = "_cCode"
        GridViewTextBoxColumn1.R_ResourceId = "_cCode"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 80
        GridViewTextBoxColumn2.FieldName = "_cDescription"
        GridViewTextBoxColumn2.HeaderText = "_cDescription"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.MinWidth = 250
        GridViewTextBoxColumn2.Name = "_cDescription"
        GridViewTextBoxColumn2.R_ResourceId = "_cDescription"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 250
        GridViewCheckBoxColumn1.EditMode = Telerik.WinControls.UI.EditMode.OnValueChange
        GridViewCheckBoxColumn1.FieldName = "_lActiveFlag"
        GridViewCheckBoxColumn1.HeaderText = "_lActiveFlag"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.MinWidth = 50
        GridViewCheckBoxColumn1.Name = "_lActiveFlag"
        GridViewCheckBoxColumn1.R_EnableEDIT = True
        GridViewCheckBoxColumn1.R_ResourceId = "_lActiveFlag"
        GridViewDecimalColumn1.DataType = GetType(Integer)
        GridViewDecimalColumn1.DecimalPlaces = 0
        GridViewDecimalColumn1.FieldName = "_iUserLevel"
        GridViewDecimalColumn1.FormatString = "{0:N0}"
        GridViewDecimalColumn1.HeaderText = "_iUserLevel"
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        GridViewDecimalColumn1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn1.MinWidth = 120
        GridViewDecimalColumn1.Name = "_iUserLevel"
        GridViewDecimalColumn1.R_EnableEDIT = True
        GridViewDecimalColumn1.R_ResourceId = "_iUserLevel"
        GridViewDecimalColumn1.ThousandsSeparator = True
        GridViewDecimalColumn1.Width = 120
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.DecimalPlaces = 0
        GridViewDecimalColumn2.FieldName = "_iValue"
        GridViewDecimalColumn2.FormatString = "{0:N0}"
        GridViewDecimalColumn2.HeaderText = "_iValue"
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        GridViewDecimalColumn2.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn2.MinWidth = 120
        GridViewDecimalColumn2.Name = "_iValue"
        GridViewDecimalColumn2.R_EnableEDIT = True
        GridViewDecimalColumn2.R_ResourceId = "_iValue"
        GridViewDecimalColumn2.ThousandsSeparator = True
        GridViewDecimalColumn2.Width = 120
        GridViewDateTimeColumn1.ExcelExportType = Telerik.WinControls.UI.Export.DisplayFormatType.ShortDateTimeFormat
        GridViewDateTimeColumn1.FieldName = "_dUpdateDate"
        GridViewDateTimeColumn1.FormatString = "{0:d}"
        GridViewDateTimeColumn1.HeaderText = "_dUpdateDate"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.MinWidth = 120
        GridViewDateTimeColumn1.Name = "_dUpdateDate"
        GridViewDateTimeColumn1.R_ResourceId = "_dUpdateDate"
        GridViewDateTimeColumn1.Width = 120
        GridViewTextBoxColumn3.FieldName = "_cUpdateBy"
        GridViewTextBoxColumn3.HeaderText = "_cUpdateBy"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.MinWidth = 98
        GridViewTextBoxColumn3.Name = "_cUpdateBy"
        GridViewTextBoxColumn3.R_ResourceId = "_cUpdateBy"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 98
        Me.gvTransParam.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewCheckBoxColumn1, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDateTimeColumn1, GridViewTextBoxColumn3})
        Me.gvTransParam.MasterTemplate.DataSource = Me.bsGSM01030List
        Me.gvTransParam.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvTransParam.MasterTemplate.EnableFiltering = True
        Me.gvTransParam.MasterTemplate.EnableGrouping = False
        Me.gvTransParam.MasterTemplate.ShowFilteringRow = False
        Me.gvTransParam.MasterTemplate.ShowGroupedColumns = True
        Me.gvTransParam.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvTransParam.Name = "gvTransParam"
        Me.gvTransParam.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvTransParam.R_ConductorGridSource = Me.conGridList
        Me.gvTransParam.R_ConductorSource = Nothing
        Me.gvTransParam.R_DataAdded = False
        Me.gvTransParam.R_NewRowText = Nothing
        Me.gvTransParam.ShowGroupPanel = False
        Me.gvTransParam.ShowHeaderCellButtons = True
        Me.gvTransParam.Size = New System.Drawing.Size(852, 336)
        Me.gvTransParam.TabIndex = 3
        Me.gvTransParam.Text = "R_RadGridView1"
        '
        'bsGSM01030List
        '
        Me.bsGSM01030List.DataSource = GetType(GSM01000Front.GSM01030ServiceRef.GSM01030ParamDTO)
        '
        'conGridList
        '
        Me.conGridList.R_ConductorParent = Nothing
        Me.conGridList.R_IsHeader = True
        Me.conGridList.R_RadGroupBox = Nothing
        '
        'popUpUpload
        '
        Me.popUpUpload.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.popUpUpload.Location = New System.Drawing.Point(13, 409)
        Me.popUpUpload.Name = "popUpUpload"
        Me.popUpUpload.R_ConductorGridSource = Nothing
        Me.popUpUpload.R_ConductorSource = Nothing
        Me.popUpUpload.R_DescriptionId = Nothing
        Me.popUpUpload.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Default
        Me.popUpUpload.R_ResourceId = "_Upload"
        Me.popUpUpload.R_Title = Nothing
        Me.popUpUpload.Size = New System.Drawing.Size(110, 24)
        Me.popUpUpload.TabIndex = 4
        Me.popUpUpload.Text = "_Upload"
        '
        'GSM01030
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(877, 452)
        Me.Controls.Add(Me.popUpUpload)
        Me.Controls.Add(Me.gvTransParam)
        Me.Controls.Add(Me.txtTransName)
        Me.Controls.Add(Me.txtTransCode)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GSM01030"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTransParam.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTransParam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGSM01030List, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGridList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtTransCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtTransName As R_FrontEnd.R_RadTextBox
    Friend WithEvents gvTransParam As R_FrontEnd.R_RadGridView
    Friend WithEvents bsGSM01030List As System.Windows.Forms.BindingSource
    Friend WithEvents bsDetail As System.Windows.Forms.BindingSource
    Friend WithEvents conGridList As R_FrontEnd.R_ConductorGrid
    Friend WithEvents popUpUpload As R_FrontEnd.R_PopUp
End Class
