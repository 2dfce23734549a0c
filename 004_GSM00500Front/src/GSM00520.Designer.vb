<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM00520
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
        Dim lEveryoneFlag As R_FrontEnd.R_GridViewCheckBoxColumn
        Dim lActiveFlag As R_FrontEnd.R_GridViewCheckBoxColumn
        Dim lExist As R_FrontEnd.R_GridViewCheckBoxColumn
        Dim _lSelected As R_FrontEnd.R_GridViewCheckBoxSelectColumn = New R_FrontEnd.R_GridViewCheckBoxSelectColumn()
        Dim iDeptLevel As R_FrontEnd.R_GridViewDecimalColumn
        Dim cDeptCode As R_FrontEnd.R_GridViewTextBoxColumn
        Dim cDeptName As R_FrontEnd.R_GridViewTextBoxColumn
        Dim cCenterCode As R_FrontEnd.R_GridViewTextBoxColumn
        Dim cCenterName As R_FrontEnd.R_GridViewTextBoxColumn
        Dim cNonActiveDate As R_FrontEnd.R_GridViewTextBoxColumn
        Dim cParentDeptCode As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim cParentDeptName As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        iDeptLevel = New R_FrontEnd.R_GridViewDecimalColumn()
        cDeptCode = New R_FrontEnd.R_GridViewTextBoxColumn()
        cDeptName = New R_FrontEnd.R_GridViewTextBoxColumn()
        cCenterCode = New R_FrontEnd.R_GridViewTextBoxColumn()
        cCenterName = New R_FrontEnd.R_GridViewTextBoxColumn()
        lEveryoneFlag = New R_FrontEnd.R_GridViewCheckBoxColumn()
        lActiveFlag = New R_FrontEnd.R_GridViewCheckBoxColumn()
        cNonActiveDate = New R_FrontEnd.R_GridViewTextBoxColumn()
        lExist = New R_FrontEnd.R_GridViewCheckBoxColumn()
        Me.bgw = New System.ComponentModel.BackgroundWorker()
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.opfd = New System.Windows.Forms.OpenFileDialog()
        Me.txtCompId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtSearch = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnSearch = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnBrowse = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnProcess = New R_FrontEnd.R_RadButton(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbOverwrite = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.gvList = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGrid = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGrid = New R_FrontEnd.R_ConductorGrid(Me.components)
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvList.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(22, 53)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.NonMENU
        Me.R_RadLabel2.R_ResourceId = "_SourceFile"
        Me.R_RadLabel2.Size = New System.Drawing.Size(81, 18)
        Me.R_RadLabel2.TabIndex = 21
        Me.R_RadLabel2.Text = "_SourceFile"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(21, 27)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.NonMENU
        Me.R_RadLabel1.R_ResourceId = "_Property"
        Me.R_RadLabel1.Size = New System.Drawing.Size(81, 18)
        Me.R_RadLabel1.TabIndex = 20
        Me.R_RadLabel1.Text = "_Property"
        '
        'opfd
        '
        Me.opfd.FileName = "OpenFileDialog1"
        '
        'txtCompId
        '
        Me.txtCompId.Enabled = False
        Me.txtCompId.Location = New System.Drawing.Point(108, 24)
        Me.txtCompId.Name = "txtCompId"
        Me.txtCompId.R_ConductorGridSource = Nothing
        Me.txtCompId.R_ConductorSource = Nothing
        Me.txtCompId.R_UDT = Nothing
        Me.txtCompId.Size = New System.Drawing.Size(853, 20)
        Me.txtCompId.TabIndex = 19
        Me.txtCompId.TabStop = False
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(108, 50)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.R_ConductorGridSource = Nothing
        Me.txtSearch.R_ConductorSource = Nothing
        Me.txtSearch.R_UDT = Nothing
        Me.txtSearch.Size = New System.Drawing.Size(853, 20)
        Me.txtSearch.TabIndex = 18
        Me.txtSearch.TabStop = False
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSearch.Location = New System.Drawing.Point(967, 50)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.R_ConductorGridSource = Nothing
        Me.btnSearch.R_ConductorSource = Nothing
        Me.btnSearch.R_DescriptionId = Nothing
        Me.btnSearch.R_ResourceId = Nothing
        Me.btnSearch.Size = New System.Drawing.Size(20, 20)
        Me.btnSearch.TabIndex = 17
        Me.btnSearch.Text = "...."
        '
        'btnBrowse
        '
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnBrowse.Location = New System.Drawing.Point(1002, 46)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.R_ConductorGridSource = Nothing
        Me.btnBrowse.R_ConductorSource = Nothing
        Me.btnBrowse.R_DescriptionId = Nothing
        Me.btnBrowse.R_ResourceId = "_Load"
        Me.btnBrowse.Size = New System.Drawing.Size(110, 24)
        Me.btnBrowse.TabIndex = 16
        Me.btnBrowse.Text = "Load"
        '
        'btnProcess
        '
        Me.btnProcess.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnProcess.Location = New System.Drawing.Point(888, 476)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        Me.btnProcess.R_ResourceId = "_Process"
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 24
        Me.btnProcess.Text = "Process"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(12, 452)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.NonMENU
        Me.R_RadLabel3.R_ResourceId = "_Note"
        Me.R_RadLabel3.Size = New System.Drawing.Size(1125, 18)
        Me.R_RadLabel3.TabIndex = 23
        Me.R_RadLabel3.Text = "_Note"
        '
        'cbOverwrite
        '
        Me.cbOverwrite.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cbOverwrite.Location = New System.Drawing.Point(12, 482)
        Me.cbOverwrite.Name = "cbOverwrite"
        Me.cbOverwrite.R_ConductorGridSource = Nothing
        Me.cbOverwrite.R_ConductorSource = Nothing
        Me.cbOverwrite.R_ResourceId = Nothing
        Me.cbOverwrite.Size = New System.Drawing.Size(170, 18)
        Me.cbOverwrite.TabIndex = 22
        Me.cbOverwrite.Text = "Overwrite the Existing Record"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(1004, 476)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "_Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "Cancel"
        '
        'gvList
        '
        Me.gvList.EnableFastScrolling = True
        Me.gvList.Location = New System.Drawing.Point(22, 96)
        '
        'gvList
        '
        Me.gvList.MasterTemplate.AllowAddNewRow = False
        Me.gvList.MasterTemplate.AllowDeleteRow = False
        Me.gvList.MasterTemplate.AutoGenerateColumns = False
        _lSelected.EditMode = Telerik.WinControls.UI.EditMode.OnValueChange
        _lSelected.EnableHeaderCheckBox = True
        _lSelected.FieldName = "_lSelected"
        _lSelected.HeaderText = ""
        _lSelected.IsVisible = False
        _lSelected.MaxWidth = 50
        _lSelected.MinWidth = 50
        _lSelected.Name = "_lSelected"
        _lSelected.R_EnableEDIT = True
        _lSelected.R_ResourceId = Nothing
        cParentDeptCode.FieldName = "cParentDeptCode"
        cParentDeptCode.HeaderText = "cParentDeptCode"
        cParentDeptCode.MinWidth = 150
        cParentDeptCode.Name = "cParentDeptCode"
        cParentDeptCode.R_ResourceId = "_cParentDept"
        cParentDeptCode.R_UDT = Nothing
        cParentDeptCode.Width = 150
        cParentDeptName.FieldName = "cParentDeptName"
        cParentDeptName.HeaderText = "cParentDeptName"
        cParentDeptName.MinWidth = 250
        cParentDeptName.Name = "cParentDeptName"
        cParentDeptName.R_ResourceId = "_cParentDeptName"
        cParentDeptName.R_UDT = Nothing
        cParentDeptName.Width = 250
        iDeptLevel.DataType = GetType(Integer)
        iDeptLevel.DecimalPlaces = 0
        iDeptLevel.FieldName = "iDeptLevel"
        iDeptLevel.FormatString = "{0:N}"
        iDeptLevel.HeaderText = "_iDeptLevel"
        iDeptLevel.MaxWidth = 100
        iDeptLevel.MinWidth = 100
        iDeptLevel.Name = "iDeptLevel"
        iDeptLevel.R_ResourceId = "_Level"
        iDeptLevel.R_ThousandsSeparator = False
        iDeptLevel.Width = 100
        cDeptCode.FieldName = "cDeptCode"
        cDeptCode.HeaderText = "cDeptCode"
        cDeptCode.IsAutoGenerated = True
        cDeptCode.MinWidth = 120
        cDeptCode.Name = "cDeptCode"
        cDeptCode.R_ResourceId = "_DepartmentCode"
        cDeptCode.R_UDT = Nothing
        cDeptCode.Width = 120
        cDeptName.FieldName = "cDeptName"
        cDeptName.HeaderText = "cDeptName"
        cDeptName.IsAutoGenerated = True
        cDeptName.MinWidth = 140
        cDeptName.Name = "cDeptName"
        cDeptName.R_ResourceId = "_DepartmentName"
        cDeptName.R_UDT = Nothing
        cDeptName.Width = 200
        cCenterCode.FieldName = "cCenterCode"
        cCenterCode.HeaderText = "cCenterCode"
        cCenterCode.IsAutoGenerated = True
        cCenterCode.IsVisible = False
        cCenterCode.MinWidth = 100
        cCenterCode.Name = "cCenterCode"
        cCenterCode.R_ResourceId = "_cCenterCode"
        cCenterCode.R_UDT = Nothing
        cCenterCode.Width = 100
        cCenterName.FieldName = "cCenterName"
        cCenterName.HeaderText = "cCenterName"
        cCenterName.IsVisible = False
        cCenterName.MinWidth = 200
        cCenterName.Name = "cCenterName"
        cCenterName.R_ResourceId = "_cCenterName"
        cCenterName.R_UDT = Nothing
        cCenterName.Width = 200
        lEveryoneFlag.FieldName = "lEveryoneFlag"
        lEveryoneFlag.HeaderText = "lEveryoneFlag"
        lEveryoneFlag.IsAutoGenerated = True
        lEveryoneFlag.MaxWidth = 75
        lEveryoneFlag.MinWidth = 75
        lEveryoneFlag.Name = "lEveryoneFlag"
        lEveryoneFlag.R_ResourceId = "_Everyone"
        lEveryoneFlag.Width = 75
        lActiveFlag.FieldName = "lActiveFlag"
        lActiveFlag.HeaderText = "lActiveFlag"
        lActiveFlag.IsAutoGenerated = True
        lActiveFlag.MaxWidth = 75
        lActiveFlag.MinWidth = 75
        lActiveFlag.Name = "lActiveFlag"
        lActiveFlag.R_ResourceId = "_Active"
        lActiveFlag.Width = 75
        cNonActiveDate.FieldName = "cNonActiveDate"
        cNonActiveDate.HeaderText = "cNonActiveDate"
        cNonActiveDate.IsAutoGenerated = True
        cNonActiveDate.MaxWidth = 120
        cNonActiveDate.MinWidth = 120
        cNonActiveDate.Name = "cNonActiveDate"
        cNonActiveDate.R_ResourceId = "_cNonActiveDate"
        cNonActiveDate.R_UDT = Nothing
        cNonActiveDate.Width = 120
        lExist.FieldName = "lExist"
        lExist.HeaderText = "lExist"
        lExist.IsAutoGenerated = True
        lExist.IsVisible = False
        lExist.Name = "lExist"
        lExist.R_ResourceId = Nothing
        lExist.Width = 55
        Me.gvList.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {_lSelected, cParentDeptCode, cParentDeptName, iDeptLevel, cDeptCode, cDeptName, cCenterCode, cCenterName, lEveryoneFlag, lActiveFlag, cNonActiveDate, lExist})
        Me.gvList.MasterTemplate.DataSource = Me.bsGrid
        Me.gvList.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvList.MasterTemplate.EnableFiltering = True
        Me.gvList.MasterTemplate.EnableGrouping = False
        Me.gvList.MasterTemplate.ShowFilteringRow = False
        Me.gvList.MasterTemplate.ShowGroupedColumns = True
        Me.gvList.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvList.Name = "gvList"
        Me.gvList.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvList.R_ConductorGridSource = Me.conGrid
        Me.gvList.R_ConductorSource = Nothing
        Me.gvList.R_DataAdded = False
        Me.gvList.R_NewRowText = Nothing
        Me.gvList.ShowHeaderCellButtons = True
        Me.gvList.Size = New System.Drawing.Size(1092, 350)
        Me.gvList.TabIndex = 26
        Me.gvList.Text = "R_RadGridView1"
        '
        'bsGrid
        '
        Me.bsGrid.DataSource = GetType(GSM00500Common.GSM00500ExcelDTO)
        '
        'conGrid
        '
        Me.conGrid.R_ConductorParent = Nothing
        Me.conGrid.R_IsHeader = True
        Me.conGrid.R_RadGroupBox = Nothing
        '
        'GSM00520
        '
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.gvList)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.cbOverwrite)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.txtCompId)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnBrowse)
        Me.Name = "GSM00520"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvList.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bgw As System.ComponentModel.BackgroundWorker
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents opfd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtCompId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtSearch As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnSearch As R_FrontEnd.R_RadButton
    Friend WithEvents btnBrowse As R_FrontEnd.R_RadButton
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbOverwrite As R_FrontEnd.R_RadCheckBox
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents gvList As R_FrontEnd.R_RadGridView
    Friend WithEvents bsGrid As System.Windows.Forms.BindingSource
    Friend WithEvents conGrid As R_FrontEnd.R_ConductorGrid
End Class
