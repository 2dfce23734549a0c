<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM043001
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
        Dim ProductID As R_FrontEnd.R_GridViewTextBoxColumn
        Dim ProductName As R_FrontEnd.R_GridViewTextBoxColumn
        Dim Unit1 As R_FrontEnd.R_GridViewTextBoxColumn
        Dim JrnGrpCd As R_FrontEnd.R_GridViewTextBoxColumn
        Dim CatCd As R_FrontEnd.R_GridViewTextBoxColumn
        Dim SCatCd As R_FrontEnd.R_GridViewTextBoxColumn
        ProductID = New R_FrontEnd.R_GridViewTextBoxColumn()
        ProductName = New R_FrontEnd.R_GridViewTextBoxColumn()
        Unit1 = New R_FrontEnd.R_GridViewTextBoxColumn()
        JrnGrpCd = New R_FrontEnd.R_GridViewTextBoxColumn()
        CatCd = New R_FrontEnd.R_GridViewTextBoxColumn()
        SCatCd = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtFileName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnBrowse = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnImport = New R_FrontEnd.R_RadButton(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtSubCatDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCatDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtJrnGrpDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnProcess = New R_FrontEnd.R_RadButton(Me.components)
        Me.gvImport = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsgvImport = New System.Windows.Forms.BindingSource(Me.components)
        Me.bgwGSM04300 = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubCatDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCatDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJrnGrpDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvImport.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsgvImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(271, 31)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Description
        Me.R_RadLabel1.R_ResourceId = "_clblImFileNm"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_FileName"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(377, 30)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.R_ConductorGridSource = Nothing
        Me.txtFileName.R_ConductorSource = Nothing
        Me.txtFileName.R_UDT = Nothing
        Me.txtFileName.Size = New System.Drawing.Size(460, 20)
        Me.txtFileName.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(837, 30)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.R_ConductorGridSource = Nothing
        Me.btnBrowse.R_ConductorSource = Nothing
        Me.btnBrowse.R_DescriptionId = Nothing
        Me.btnBrowse.R_ResourceId = Nothing
        Me.btnBrowse.Size = New System.Drawing.Size(27, 20)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "..."
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(534, 69)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.R_ConductorGridSource = Nothing
        Me.btnImport.R_ConductorSource = Nothing
        Me.btnImport.R_DescriptionId = Nothing
        Me.btnImport.R_ResourceId = "_cbtnImImport"
        Me.btnImport.Size = New System.Drawing.Size(110, 24)
        Me.btnImport.TabIndex = 3
        Me.btnImport.Text = "_Import"
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.btnCancel)
        Me.R_RadGroupBox1.Controls.Add(Me.txtSubCatDesc)
        Me.R_RadGroupBox1.Controls.Add(Me.txtCatDesc)
        Me.R_RadGroupBox1.Controls.Add(Me.txtJrnGrpDesc)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel4)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.btnProcess)
        Me.R_RadGroupBox1.Controls.Add(Me.gvImport)
        Me.R_RadGroupBox1.HeaderText = "_DataToBeImport"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(12, 111)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_cgbImDatToBeImp"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(1253, 452)
        Me.R_RadGroupBox1.TabIndex = 4
        Me.R_RadGroupBox1.Text = "_DataToBeImport"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(1127, 226)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "_cbtnImCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "_Cancel"
        '
        'txtSubCatDesc
        '
        Me.txtSubCatDesc.Enabled = False
        Me.txtSubCatDesc.Location = New System.Drawing.Point(253, 418)
        Me.txtSubCatDesc.Name = "txtSubCatDesc"
        Me.txtSubCatDesc.R_ConductorGridSource = Nothing
        Me.txtSubCatDesc.R_ConductorSource = Nothing
        Me.txtSubCatDesc.R_UDT = Nothing
        Me.txtSubCatDesc.Size = New System.Drawing.Size(540, 20)
        Me.txtSubCatDesc.TabIndex = 6
        '
        'txtCatDesc
        '
        Me.txtCatDesc.Enabled = False
        Me.txtCatDesc.Location = New System.Drawing.Point(253, 394)
        Me.txtCatDesc.Name = "txtCatDesc"
        Me.txtCatDesc.R_ConductorGridSource = Nothing
        Me.txtCatDesc.R_ConductorSource = Nothing
        Me.txtCatDesc.R_UDT = Nothing
        Me.txtCatDesc.Size = New System.Drawing.Size(540, 20)
        Me.txtCatDesc.TabIndex = 5
        '
        'txtJrnGrpDesc
        '
        Me.txtJrnGrpDesc.Enabled = False
        Me.txtJrnGrpDesc.Location = New System.Drawing.Point(253, 370)
        Me.txtJrnGrpDesc.Name = "txtJrnGrpDesc"
        Me.txtJrnGrpDesc.R_ConductorGridSource = Nothing
        Me.txtJrnGrpDesc.R_ConductorSource = Nothing
        Me.txtJrnGrpDesc.R_UDT = Nothing
        Me.txtJrnGrpDesc.Size = New System.Drawing.Size(540, 20)
        Me.txtJrnGrpDesc.TabIndex = 4
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(38, 419)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Description
        Me.R_RadLabel4.R_ResourceId = "_clblSubCatDesc"
        Me.R_RadLabel4.Size = New System.Drawing.Size(151, 18)
        Me.R_RadLabel4.TabIndex = 3
        Me.R_RadLabel4.Text = "_SubCategoryDescription"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(38, 395)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Description
        Me.R_RadLabel3.R_ResourceId = "_clblCatDesc"
        Me.R_RadLabel3.Size = New System.Drawing.Size(151, 18)
        Me.R_RadLabel3.TabIndex = 3
        Me.R_RadLabel3.Text = "_CategoryDescription"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(38, 371)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Description
        Me.R_RadLabel2.R_ResourceId = "_clblJrnGrpDesc"
        Me.R_RadLabel2.Size = New System.Drawing.Size(151, 18)
        Me.R_RadLabel2.TabIndex = 2
        Me.R_RadLabel2.Text = "_JournalGroupDescription"
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(1127, 196)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        Me.btnProcess.R_ResourceId = "_cbtnImProcss"
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 1
        Me.btnProcess.Text = "_Process"
        '
        'gvImport
        '
        Me.gvImport.EnableFastScrolling = True
        Me.gvImport.Location = New System.Drawing.Point(5, 21)
        '
        'gvImport
        '
        Me.gvImport.MasterTemplate.AllowAddNewRow = False
        Me.gvImport.MasterTemplate.AutoGenerateColumns = False
        Me.gvImport.MasterTemplate.AutoSizeColumnsMode = CType(2, Telerik.WinControls.UI.GridViewAutoSizeColumnsMode)
        ProductID.FieldName = "CPRODUCT_ID"
        ProductID.HeaderText = "CPRODUCT_ID"
        ProductID.IsAutoGenerated = True
        ProductID.Name = "CPRODUCT_ID"
        ProductID.R_ResourceId = "_cgvImPrdctId"
        ProductID.R_UDT = Nothing
        ProductID.Width = 150
        ProductName.FieldName = "CPRODUCT_NAME"
        ProductName.HeaderText = "CPRODUCT_NAME"
        ProductName.IsAutoGenerated = True
        ProductName.Name = "CPRODUCT_NAME"
        ProductName.R_ResourceId = "_cgvImPrdctNm"
        ProductName.R_UDT = Nothing
        ProductName.Width = 276
        Unit1.FieldName = "CUNIT1"
        Unit1.HeaderText = "CUNIT1"
        Unit1.IsAutoGenerated = True
        Unit1.Name = "CUNIT1"
        Unit1.R_ResourceId = "_cgvImUnit1"
        Unit1.R_UDT = Nothing
        Unit1.Width = 120
        JrnGrpCd.FieldName = "CJRNGRP_CODE"
        JrnGrpCd.HeaderText = "CJRNGRP_CODE"
        JrnGrpCd.IsAutoGenerated = True
        JrnGrpCd.Name = "CJRNGRP_CODE"
        JrnGrpCd.R_ResourceId = "_cgvImJrnGrp"
        JrnGrpCd.R_UDT = Nothing
        JrnGrpCd.Width = 185
        CatCd.FieldName = "CCATEGORY_CODE"
        CatCd.HeaderText = "CCATEGORY_CODE"
        CatCd.IsAutoGenerated = True
        CatCd.Name = "CCATEGORY_CODE"
        CatCd.R_ResourceId = "_cgvImCat"
        CatCd.R_UDT = Nothing
        CatCd.Width = 185
        SCatCd.FieldName = "CSCATEGORY_CODE"
        SCatCd.HeaderText = "CSCATEGORY_CODE"
        SCatCd.IsAutoGenerated = True
        SCatCd.Name = "CSCATEGORY_CODE"
        SCatCd.R_ResourceId = "_cgvImSubCat"
        SCatCd.R_UDT = Nothing
        SCatCd.Width = 185
        Me.gvImport.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {ProductID, ProductName, Unit1, JrnGrpCd, CatCd, SCatCd})
        Me.gvImport.MasterTemplate.DataSource = Me.bsgvImport
        Me.gvImport.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvImport.MasterTemplate.EnableFiltering = True
        Me.gvImport.MasterTemplate.EnableGrouping = False
        Me.gvImport.MasterTemplate.ShowFilteringRow = False
        Me.gvImport.MasterTemplate.ShowGroupedColumns = True
        Me.gvImport.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvImport.Name = "gvImport"
        Me.gvImport.R_ConductorGridSource = Nothing
        Me.gvImport.R_ConductorSource = Nothing
        Me.gvImport.R_DataAdded = False
        Me.gvImport.R_GridType = R_FrontEnd.R_eGridType.None
        Me.gvImport.R_NewRowText = Nothing
        Me.gvImport.ReadOnly = True
        Me.gvImport.ShowHeaderCellButtons = True
        Me.gvImport.Size = New System.Drawing.Size(1116, 324)
        Me.gvImport.TabIndex = 0
        Me.gvImport.Text = "R_RadGridView1"
        '
        'bsgvImport
        '
        Me.bsgvImport.DataSource = GetType(GSM04300Common.GSM04300GridDTO)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GSM043001
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GSM043001"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubCatDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCatDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJrnGrpDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvImport.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsgvImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtFileName As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnBrowse As R_FrontEnd.R_RadButton
    Friend WithEvents btnImport As R_FrontEnd.R_RadButton
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents gvImport As R_FrontEnd.R_RadGridView
    Friend WithEvents txtSubCatDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCatDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtJrnGrpDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents bsgvImport As System.Windows.Forms.BindingSource
    Friend WithEvents bgwGSM04300 As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
