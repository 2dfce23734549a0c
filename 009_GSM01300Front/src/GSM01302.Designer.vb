<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01302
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GSM01302))
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_MoverUpDown1 = New R_FrontEnd.R_MoverUpDown()
        Me.rrbRemoveAll = New R_FrontEnd.R_RadButton()
        Me.rrbRemove = New R_FrontEnd.R_RadButton()
        Me.rrbAdd = New R_FrontEnd.R_RadButton()
        Me.rrbAddAll = New R_FrontEnd.R_RadButton()
        Me.R_RadButton1 = New R_FrontEnd.R_RadButton()
        Me.R_RadButton2 = New R_FrontEnd.R_RadButton()
        Me.R_RadButton3 = New R_FrontEnd.R_RadButton()
        Me.R_RadButton4 = New R_FrontEnd.R_RadButton()
        Me.R_RadButton5 = New R_FrontEnd.R_RadButton()
        Me.R_RadButton6 = New R_FrontEnd.R_RadButton()
        Me.R_RadButton7 = New R_FrontEnd.R_RadButton()
        Me.R_RadButton8 = New R_FrontEnd.R_RadButton()
        Me.gvAvailable = New R_FrontEnd.R_RadGridViewDragDrop()
        Me.gvSelected = New R_FrontEnd.R_RadGridViewDragDrop()
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel()
        Me.R_RadPanel1 = New R_FrontEnd.R_RadPanel()
        Me.txtAccountNo = New R_FrontEnd.R_RadTextBox()
        Me.txtAccountName = New R_FrontEnd.R_RadTextBox()
        Me.bgwGSM01302 = New System.ComponentModel.BackgroundWorker()
        Me.btnProcess = New R_FrontEnd.R_RadButton()
        Me.btnCancel = New R_FrontEnd.R_RadButton()
        Me.bsSelected = New System.Windows.Forms.BindingSource()
        Me.bsAvailable = New System.Windows.Forms.BindingSource()
        CType(Me.R_MoverUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_MoverUpDown1.SuspendLayout()
        CType(Me.rrbRemoveAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrbRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrbAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrbAddAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadButton5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadButton6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadButton7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadButton8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAvailable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAvailable.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvSelected.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadPanel1.SuspendLayout()
        CType(Me.txtAccountNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAvailable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_MoverUpDown1
        '
        Me.R_MoverUpDown1.Controls.Add(Me.rrbRemoveAll)
        Me.R_MoverUpDown1.Controls.Add(Me.rrbRemove)
        Me.R_MoverUpDown1.Controls.Add(Me.rrbAdd)
        Me.R_MoverUpDown1.Controls.Add(Me.rrbAddAll)
        Me.R_MoverUpDown1.Controls.Add(Me.R_RadButton1)
        Me.R_MoverUpDown1.Controls.Add(Me.R_RadButton2)
        Me.R_MoverUpDown1.Controls.Add(Me.R_RadButton3)
        Me.R_MoverUpDown1.Controls.Add(Me.R_RadButton4)
        Me.R_MoverUpDown1.Controls.Add(Me.R_RadButton5)
        Me.R_MoverUpDown1.Controls.Add(Me.R_RadButton6)
        Me.R_MoverUpDown1.Controls.Add(Me.R_RadButton7)
        Me.R_MoverUpDown1.Controls.Add(Me.R_RadButton8)
        Me.R_MoverUpDown1.Location = New System.Drawing.Point(286, 205)
        Me.R_MoverUpDown1.Name = "R_MoverUpDown1"
        Me.R_MoverUpDown1.R_SourceGrid = Me.gvAvailable
        Me.R_MoverUpDown1.R_TargetGrid = Me.gvSelected
        Me.R_MoverUpDown1.Size = New System.Drawing.Size(201, 47)
        Me.R_MoverUpDown1.TabIndex = 24
        '
        'rrbRemoveAll
        '
        Me.rrbRemoveAll.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rrbRemoveAll.Image = CType(resources.GetObject("rrbRemoveAll.Image"), System.Drawing.Image)
        Me.rrbRemoveAll.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.rrbRemoveAll.Location = New System.Drawing.Point(157, 3)
        Me.rrbRemoveAll.Name = "rrbRemoveAll"
        Me.rrbRemoveAll.R_ConductorGridSource = Nothing
        Me.rrbRemoveAll.R_ConductorSource = Nothing
        Me.rrbRemoveAll.R_DescriptionId = Nothing
        Me.rrbRemoveAll.R_ResourceId = Nothing
        Me.rrbRemoveAll.Size = New System.Drawing.Size(40, 40)
        Me.rrbRemoveAll.TabIndex = 3
        '
        'rrbRemove
        '
        Me.rrbRemove.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rrbRemove.Image = CType(resources.GetObject("rrbRemove.Image"), System.Drawing.Image)
        Me.rrbRemove.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.rrbRemove.Location = New System.Drawing.Point(111, 3)
        Me.rrbRemove.Name = "rrbRemove"
        Me.rrbRemove.R_ConductorGridSource = Nothing
        Me.rrbRemove.R_ConductorSource = Nothing
        Me.rrbRemove.R_DescriptionId = Nothing
        Me.rrbRemove.R_ResourceId = Nothing
        Me.rrbRemove.Size = New System.Drawing.Size(40, 40)
        Me.rrbRemove.TabIndex = 2
        '
        'rrbAdd
        '
        Me.rrbAdd.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rrbAdd.Image = CType(resources.GetObject("rrbAdd.Image"), System.Drawing.Image)
        Me.rrbAdd.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.rrbAdd.Location = New System.Drawing.Point(49, 3)
        Me.rrbAdd.Name = "rrbAdd"
        Me.rrbAdd.R_ConductorGridSource = Nothing
        Me.rrbAdd.R_ConductorSource = Nothing
        Me.rrbAdd.R_DescriptionId = Nothing
        Me.rrbAdd.R_ResourceId = Nothing
        Me.rrbAdd.Size = New System.Drawing.Size(40, 40)
        Me.rrbAdd.TabIndex = 1
        '
        'rrbAddAll
        '
        Me.rrbAddAll.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rrbAddAll.Image = CType(resources.GetObject("rrbAddAll.Image"), System.Drawing.Image)
        Me.rrbAddAll.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.rrbAddAll.Location = New System.Drawing.Point(3, 3)
        Me.rrbAddAll.Name = "rrbAddAll"
        Me.rrbAddAll.R_ConductorGridSource = Nothing
        Me.rrbAddAll.R_ConductorSource = Nothing
        Me.rrbAddAll.R_DescriptionId = Nothing
        Me.rrbAddAll.R_ResourceId = Nothing
        Me.rrbAddAll.Size = New System.Drawing.Size(40, 40)
        Me.rrbAddAll.TabIndex = 0
        '
        'R_RadButton1
        '
        Me.R_RadButton1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_RadButton1.Image = CType(resources.GetObject("R_RadButton1.Image"), System.Drawing.Image)
        Me.R_RadButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadButton1.Location = New System.Drawing.Point(157, 3)
        Me.R_RadButton1.Name = "R_RadButton1"
        Me.R_RadButton1.R_ConductorGridSource = Nothing
        Me.R_RadButton1.R_ConductorSource = Nothing
        Me.R_RadButton1.R_DescriptionId = Nothing
        Me.R_RadButton1.R_ResourceId = Nothing
        Me.R_RadButton1.Size = New System.Drawing.Size(40, 40)
        Me.R_RadButton1.TabIndex = 3
        '
        'R_RadButton2
        '
        Me.R_RadButton2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_RadButton2.Image = CType(resources.GetObject("R_RadButton2.Image"), System.Drawing.Image)
        Me.R_RadButton2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadButton2.Location = New System.Drawing.Point(111, 3)
        Me.R_RadButton2.Name = "R_RadButton2"
        Me.R_RadButton2.R_ConductorGridSource = Nothing
        Me.R_RadButton2.R_ConductorSource = Nothing
        Me.R_RadButton2.R_DescriptionId = Nothing
        Me.R_RadButton2.R_ResourceId = Nothing
        Me.R_RadButton2.Size = New System.Drawing.Size(40, 40)
        Me.R_RadButton2.TabIndex = 2
        '
        'R_RadButton3
        '
        Me.R_RadButton3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_RadButton3.Image = CType(resources.GetObject("R_RadButton3.Image"), System.Drawing.Image)
        Me.R_RadButton3.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadButton3.Location = New System.Drawing.Point(49, 3)
        Me.R_RadButton3.Name = "R_RadButton3"
        Me.R_RadButton3.R_ConductorGridSource = Nothing
        Me.R_RadButton3.R_ConductorSource = Nothing
        Me.R_RadButton3.R_DescriptionId = Nothing
        Me.R_RadButton3.R_ResourceId = Nothing
        Me.R_RadButton3.Size = New System.Drawing.Size(40, 40)
        Me.R_RadButton3.TabIndex = 1
        '
        'R_RadButton4
        '
        Me.R_RadButton4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_RadButton4.Image = CType(resources.GetObject("R_RadButton4.Image"), System.Drawing.Image)
        Me.R_RadButton4.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadButton4.Location = New System.Drawing.Point(3, 3)
        Me.R_RadButton4.Name = "R_RadButton4"
        Me.R_RadButton4.R_ConductorGridSource = Nothing
        Me.R_RadButton4.R_ConductorSource = Nothing
        Me.R_RadButton4.R_DescriptionId = Nothing
        Me.R_RadButton4.R_ResourceId = Nothing
        Me.R_RadButton4.Size = New System.Drawing.Size(40, 40)
        Me.R_RadButton4.TabIndex = 0
        '
        'R_RadButton5
        '
        Me.R_RadButton5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_RadButton5.Image = CType(resources.GetObject("R_RadButton5.Image"), System.Drawing.Image)
        Me.R_RadButton5.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadButton5.Location = New System.Drawing.Point(157, 3)
        Me.R_RadButton5.Name = "R_RadButton5"
        Me.R_RadButton5.R_ConductorGridSource = Nothing
        Me.R_RadButton5.R_ConductorSource = Nothing
        Me.R_RadButton5.R_DescriptionId = Nothing
        Me.R_RadButton5.R_ResourceId = Nothing
        Me.R_RadButton5.Size = New System.Drawing.Size(40, 40)
        Me.R_RadButton5.TabIndex = 3
        '
        'R_RadButton6
        '
        Me.R_RadButton6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_RadButton6.Image = CType(resources.GetObject("R_RadButton6.Image"), System.Drawing.Image)
        Me.R_RadButton6.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadButton6.Location = New System.Drawing.Point(111, 3)
        Me.R_RadButton6.Name = "R_RadButton6"
        Me.R_RadButton6.R_ConductorGridSource = Nothing
        Me.R_RadButton6.R_ConductorSource = Nothing
        Me.R_RadButton6.R_DescriptionId = Nothing
        Me.R_RadButton6.R_ResourceId = Nothing
        Me.R_RadButton6.Size = New System.Drawing.Size(40, 40)
        Me.R_RadButton6.TabIndex = 2
        '
        'R_RadButton7
        '
        Me.R_RadButton7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_RadButton7.Image = CType(resources.GetObject("R_RadButton7.Image"), System.Drawing.Image)
        Me.R_RadButton7.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadButton7.Location = New System.Drawing.Point(49, 3)
        Me.R_RadButton7.Name = "R_RadButton7"
        Me.R_RadButton7.R_ConductorGridSource = Nothing
        Me.R_RadButton7.R_ConductorSource = Nothing
        Me.R_RadButton7.R_DescriptionId = Nothing
        Me.R_RadButton7.R_ResourceId = Nothing
        Me.R_RadButton7.Size = New System.Drawing.Size(40, 40)
        Me.R_RadButton7.TabIndex = 1
        '
        'R_RadButton8
        '
        Me.R_RadButton8.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_RadButton8.Image = CType(resources.GetObject("R_RadButton8.Image"), System.Drawing.Image)
        Me.R_RadButton8.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadButton8.Location = New System.Drawing.Point(3, 3)
        Me.R_RadButton8.Name = "R_RadButton8"
        Me.R_RadButton8.R_ConductorGridSource = Nothing
        Me.R_RadButton8.R_ConductorSource = Nothing
        Me.R_RadButton8.R_DescriptionId = Nothing
        Me.R_RadButton8.R_ResourceId = Nothing
        Me.R_RadButton8.Size = New System.Drawing.Size(40, 40)
        Me.R_RadButton8.TabIndex = 0
        '
        'gvAvailable
        '
        Me.gvAvailable.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.gvAvailable.Location = New System.Drawing.Point(27, 37)
        '
        '
        '
        Me.gvAvailable.MasterTemplate.AutoGenerateColumns = False
        Me.gvAvailable.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "_cPropertyId"
        GridViewTextBoxColumn1.HeaderText = "_cPropertyId"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.MaxLength = 20
        GridViewTextBoxColumn1.Name = "_cPropertyId"
        GridViewTextBoxColumn1.R_ResourceId = "_cPropertyId"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 218
        GridViewTextBoxColumn2.FieldName = "_cPropertyName"
        GridViewTextBoxColumn2.HeaderText = "_cPropertyName"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.MaxLength = 60
        GridViewTextBoxColumn2.Name = "_cPropertyName"
        GridViewTextBoxColumn2.R_ResourceId = "_cPropertyName"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 485
        Me.gvAvailable.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.gvAvailable.MasterTemplate.DataSource = Me.bsAvailable
        Me.gvAvailable.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvAvailable.MasterTemplate.EnableFiltering = True
        Me.gvAvailable.MasterTemplate.EnableGrouping = False
        Me.gvAvailable.MasterTemplate.ShowFilteringRow = False
        Me.gvAvailable.MasterTemplate.ShowGroupedColumns = True
        Me.gvAvailable.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvAvailable.Name = "gvAvailable"
        Me.gvAvailable.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvAvailable.R_ConductorGridSource = Nothing
        Me.gvAvailable.R_ConductorSource = Nothing
        Me.gvAvailable.ShowGroupPanel = False
        Me.gvAvailable.ShowHeaderCellButtons = True
        Me.gvAvailable.Size = New System.Drawing.Size(722, 162)
        Me.gvAvailable.TabIndex = 28
        '
        'gvSelected
        '
        Me.gvSelected.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.gvSelected.Location = New System.Drawing.Point(27, 258)
        '
        '
        '
        Me.gvSelected.MasterTemplate.AutoGenerateColumns = False
        Me.gvSelected.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldName = "_cPropertyId"
        GridViewTextBoxColumn3.HeaderText = "_cPropertyId"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.MaxLength = 20
        GridViewTextBoxColumn3.Name = "_cPropertyId"
        GridViewTextBoxColumn3.R_ResourceId = "_cPropertyId"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 334
        GridViewTextBoxColumn4.FieldName = "_cPropertyName"
        GridViewTextBoxColumn4.HeaderText = "_cPropertyName"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.MaxLength = 60
        GridViewTextBoxColumn4.Name = "_cPropertyName"
        GridViewTextBoxColumn4.R_ResourceId = "_cPropertyName"
        GridViewTextBoxColumn4.R_UDT = Nothing
        GridViewTextBoxColumn4.Width = 369
        Me.gvSelected.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.gvSelected.MasterTemplate.DataSource = Me.bsSelected
        Me.gvSelected.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvSelected.MasterTemplate.EnableFiltering = True
        Me.gvSelected.MasterTemplate.EnableGrouping = False
        Me.gvSelected.MasterTemplate.ShowFilteringRow = False
        Me.gvSelected.MasterTemplate.ShowGroupedColumns = True
        Me.gvSelected.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvSelected.Name = "gvSelected"
        Me.gvSelected.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvSelected.R_ConductorGridSource = Nothing
        Me.gvSelected.R_ConductorSource = Nothing
        Me.gvSelected.ShowGroupPanel = False
        Me.gvSelected.ShowHeaderCellButtons = True
        Me.gvSelected.Size = New System.Drawing.Size(722, 162)
        Me.gvSelected.TabIndex = 29
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(27, 234)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = Global.R_FrontEnd.R_FontTypeEnumeration.eFontType.DEFAULT
        Me.R_RadLabel2.R_ResourceId = "_lblSelected"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 23
        Me.R_RadLabel2.Text = "_lblSelected"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(27, 13)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = Global.R_FrontEnd.R_FontTypeEnumeration.eFontType.DEFAULT
        Me.R_RadLabel1.R_ResourceId = "_lblAvailable"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 22
        Me.R_RadLabel1.Text = "_lblAvailable"
        '
        'R_RadPanel1
        '
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadPanel1.Controls.Add(Me.gvSelected)
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadPanel1.Controls.Add(Me.R_MoverUpDown1)
        Me.R_RadPanel1.Controls.Add(Me.gvAvailable)
        Me.R_RadPanel1.Location = New System.Drawing.Point(184, 67)
        Me.R_RadPanel1.Name = "R_RadPanel1"
        Me.R_RadPanel1.R_BorderStyle = Global.R_FrontEnd.R_eBorderStyle.BorderFixed
        Me.R_RadPanel1.R_ConductorGridSource = Nothing
        Me.R_RadPanel1.R_ConductorSource = Nothing
        Me.R_RadPanel1.Size = New System.Drawing.Size(780, 447)
        Me.R_RadPanel1.TabIndex = 30
        '
        'txtAccountNo
        '
        Me.txtAccountNo.Enabled = False
        Me.txtAccountNo.Location = New System.Drawing.Point(184, 28)
        Me.txtAccountNo.Name = "txtAccountNo"
        Me.txtAccountNo.R_ConductorGridSource = Nothing
        Me.txtAccountNo.R_ConductorSource = Nothing
        Me.txtAccountNo.R_UDT = Nothing
        Me.txtAccountNo.Size = New System.Drawing.Size(281, 20)
        Me.txtAccountNo.TabIndex = 31
        '
        'txtAccountName
        '
        Me.txtAccountName.Enabled = False
        Me.txtAccountName.Location = New System.Drawing.Point(465, 28)
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.R_ConductorGridSource = Nothing
        Me.txtAccountName.R_ConductorSource = Nothing
        Me.txtAccountName.R_UDT = Nothing
        Me.txtAccountName.Size = New System.Drawing.Size(499, 20)
        Me.txtAccountName.TabIndex = 32
        '
        'bgwGSM01302
        '
        '
        'btnProcess
        '
        Me.btnProcess.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnProcess.Location = New System.Drawing.Point(450, 527)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        Me.btnProcess.R_ResourceId = "_btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 33
        Me.btnProcess.Text = "_btnProcess"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(582, 527)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "_btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 34
        Me.btnCancel.Text = "_btnCancel"
        '
        'bsSelected
        '
        Me.bsSelected.DataSource = GetType(GSM01300Front.GSM01300ServiceRef.GSM01300DTO)
        '
        'bsAvailable
        '
        Me.bsAvailable.DataSource = GetType(GSM01300Front.GSM01300ServiceRef.GSM01300DTO)
        '
        'GSM01302
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.txtAccountName)
        Me.Controls.Add(Me.txtAccountNo)
        Me.Controls.Add(Me.R_RadPanel1)
        Me.Name = "GSM01302"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_MoverUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_MoverUpDown1.ResumeLayout(False)
        CType(Me.rrbRemoveAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrbRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrbAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrbAddAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadButton4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadButton5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadButton6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadButton7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadButton8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAvailable.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAvailable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSelected.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadPanel1.ResumeLayout(False)
        CType(Me.txtAccountNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAvailable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_MoverUpDown1 As R_FrontEnd.R_MoverUpDown
    Friend WithEvents rrbRemoveAll As R_FrontEnd.R_RadButton
    Friend WithEvents rrbRemove As R_FrontEnd.R_RadButton
    Friend WithEvents rrbAdd As R_FrontEnd.R_RadButton
    Friend WithEvents rrbAddAll As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadButton1 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadButton2 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadButton3 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadButton4 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadButton5 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadButton6 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadButton7 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadButton8 As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents gvAvailable As R_FrontEnd.R_RadGridViewDragDrop
    Friend WithEvents gvSelected As R_FrontEnd.R_RadGridViewDragDrop
    Friend WithEvents R_RadPanel1 As R_FrontEnd.R_RadPanel
    Friend WithEvents txtAccountNo As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtAccountName As R_FrontEnd.R_RadTextBox
    Friend WithEvents bsAvailable As System.Windows.Forms.BindingSource
    Friend WithEvents bsSelected As System.Windows.Forms.BindingSource
    Friend WithEvents bgwGSM01302 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
End Class
