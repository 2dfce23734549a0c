<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM043004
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
        Me.cbJournalGroup = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtJrnGrpCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookupJrnGrp = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtJrnGrpDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtBegPrdctCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookupBegPrdct = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtBegPrdctDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtEndPrdctCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookupEndPrdct = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtEndPrdctDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadPanel1 = New R_FrontEnd.R_RadPanel()
        Me.rbPrdctDesc = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rbPrdctCode = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadPanel2 = New R_FrontEnd.R_RadPanel()
        Me.rbPrdctCard = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rbPrdctList = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.cbPrintInacPrdct = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbGrpByCat = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbWithUnitRepCost = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.btnPrint = New R_FrontEnd.R_CrystalOptionButton()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.cbJournalGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJrnGrpCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupJrnGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJrnGrpDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBegPrdctCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupBegPrdct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBegPrdctDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndPrdctCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupEndPrdct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndPrdctDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadPanel1.SuspendLayout()
        CType(Me.rbPrdctDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbPrdctCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadPanel2.SuspendLayout()
        CType(Me.rbPrdctCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbPrdctList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPrintInacPrdct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbGrpByCat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbWithUnitRepCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbJournalGroup
        '
        Me.cbJournalGroup.Location = New System.Drawing.Point(161, 37)
        Me.cbJournalGroup.Name = "cbJournalGroup"
        Me.cbJournalGroup.R_ConductorGridSource = Nothing
        Me.cbJournalGroup.R_ConductorSource = Nothing
        Me.cbJournalGroup.R_ResourceId = "_cbJrnGrp"
        Me.cbJournalGroup.Size = New System.Drawing.Size(92, 18)
        Me.cbJournalGroup.TabIndex = 0
        Me.cbJournalGroup.Text = "_JournalGroup"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(161, 66)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Bold
        Me.R_RadLabel1.R_ResourceId = "_clblBegPrdct"
        Me.R_RadLabel1.Size = New System.Drawing.Size(126, 18)
        Me.R_RadLabel1.TabIndex = 1
        Me.R_RadLabel1.Text = "_BeginningProduct"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(161, 124)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Bold
        Me.R_RadLabel2.R_ResourceId = "_clblEndPrdct"
        Me.R_RadLabel2.Size = New System.Drawing.Size(126, 18)
        Me.R_RadLabel2.TabIndex = 2
        Me.R_RadLabel2.Text = "_EndingProduct"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(161, 183)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Bold
        Me.R_RadLabel3.R_ResourceId = "_clblSortBy"
        Me.R_RadLabel3.Size = New System.Drawing.Size(126, 18)
        Me.R_RadLabel3.TabIndex = 3
        Me.R_RadLabel3.Text = "_SortBy"
        '
        'txtJrnGrpCode
        '
        Me.txtJrnGrpCode.Location = New System.Drawing.Point(323, 36)
        Me.txtJrnGrpCode.Name = "txtJrnGrpCode"
        Me.txtJrnGrpCode.R_ConductorGridSource = Nothing
        Me.txtJrnGrpCode.R_ConductorSource = Nothing
        Me.txtJrnGrpCode.R_UDT = Nothing
        Me.txtJrnGrpCode.Size = New System.Drawing.Size(100, 20)
        Me.txtJrnGrpCode.TabIndex = 4
        '
        'btnLookupJrnGrp
        '
        Me.btnLookupJrnGrp.Location = New System.Drawing.Point(423, 36)
        Me.btnLookupJrnGrp.Name = "btnLookupJrnGrp"
        Me.btnLookupJrnGrp.R_ConductorGridSource = Nothing
        Me.btnLookupJrnGrp.R_ConductorSource = Nothing
        Me.btnLookupJrnGrp.R_DescriptionId = Nothing
        Me.btnLookupJrnGrp.R_Field_Description = ""
        Me.btnLookupJrnGrp.R_Field_Value = ""
        Me.btnLookupJrnGrp.R_ResourceId = Nothing
        Me.btnLookupJrnGrp.R_TextBox_Description = Nothing
        Me.btnLookupJrnGrp.R_TextBox_Value = Nothing
        Me.btnLookupJrnGrp.R_Title = Nothing
        Me.btnLookupJrnGrp.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupJrnGrp.TabIndex = 5
        Me.btnLookupJrnGrp.Text = "..."
        '
        'txtJrnGrpDesc
        '
        Me.txtJrnGrpDesc.Enabled = False
        Me.txtJrnGrpDesc.Location = New System.Drawing.Point(453, 36)
        Me.txtJrnGrpDesc.Name = "txtJrnGrpDesc"
        Me.txtJrnGrpDesc.R_ConductorGridSource = Nothing
        Me.txtJrnGrpDesc.R_ConductorSource = Nothing
        Me.txtJrnGrpDesc.R_UDT = Nothing
        Me.txtJrnGrpDesc.Size = New System.Drawing.Size(455, 20)
        Me.txtJrnGrpDesc.TabIndex = 6
        '
        'txtBegPrdctCode
        '
        Me.txtBegPrdctCode.Location = New System.Drawing.Point(323, 65)
        Me.txtBegPrdctCode.Name = "txtBegPrdctCode"
        Me.txtBegPrdctCode.R_ConductorGridSource = Nothing
        Me.txtBegPrdctCode.R_ConductorSource = Nothing
        Me.txtBegPrdctCode.R_UDT = Nothing
        Me.txtBegPrdctCode.Size = New System.Drawing.Size(197, 20)
        Me.txtBegPrdctCode.TabIndex = 7
        '
        'btnLookupBegPrdct
        '
        Me.btnLookupBegPrdct.Location = New System.Drawing.Point(520, 65)
        Me.btnLookupBegPrdct.Name = "btnLookupBegPrdct"
        Me.btnLookupBegPrdct.R_ConductorGridSource = Nothing
        Me.btnLookupBegPrdct.R_ConductorSource = Nothing
        Me.btnLookupBegPrdct.R_DescriptionId = Nothing
        Me.btnLookupBegPrdct.R_Field_Description = ""
        Me.btnLookupBegPrdct.R_Field_Value = ""
        Me.btnLookupBegPrdct.R_ResourceId = Nothing
        Me.btnLookupBegPrdct.R_TextBox_Description = Nothing
        Me.btnLookupBegPrdct.R_TextBox_Value = Nothing
        Me.btnLookupBegPrdct.R_Title = Nothing
        Me.btnLookupBegPrdct.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupBegPrdct.TabIndex = 8
        Me.btnLookupBegPrdct.Text = "..."
        '
        'txtBegPrdctDesc
        '
        Me.txtBegPrdctDesc.Enabled = False
        Me.txtBegPrdctDesc.Location = New System.Drawing.Point(323, 94)
        Me.txtBegPrdctDesc.Name = "txtBegPrdctDesc"
        Me.txtBegPrdctDesc.R_ConductorGridSource = Nothing
        Me.txtBegPrdctDesc.R_ConductorSource = Nothing
        Me.txtBegPrdctDesc.R_UDT = Nothing
        Me.txtBegPrdctDesc.Size = New System.Drawing.Size(478, 20)
        Me.txtBegPrdctDesc.TabIndex = 9
        '
        'txtEndPrdctCode
        '
        Me.txtEndPrdctCode.Location = New System.Drawing.Point(323, 123)
        Me.txtEndPrdctCode.Name = "txtEndPrdctCode"
        Me.txtEndPrdctCode.R_ConductorGridSource = Nothing
        Me.txtEndPrdctCode.R_ConductorSource = Nothing
        Me.txtEndPrdctCode.R_UDT = Nothing
        Me.txtEndPrdctCode.Size = New System.Drawing.Size(197, 20)
        Me.txtEndPrdctCode.TabIndex = 10
        '
        'btnLookupEndPrdct
        '
        Me.btnLookupEndPrdct.Location = New System.Drawing.Point(520, 123)
        Me.btnLookupEndPrdct.Name = "btnLookupEndPrdct"
        Me.btnLookupEndPrdct.R_ConductorGridSource = Nothing
        Me.btnLookupEndPrdct.R_ConductorSource = Nothing
        Me.btnLookupEndPrdct.R_DescriptionId = Nothing
        Me.btnLookupEndPrdct.R_Field_Description = ""
        Me.btnLookupEndPrdct.R_Field_Value = ""
        Me.btnLookupEndPrdct.R_ResourceId = Nothing
        Me.btnLookupEndPrdct.R_TextBox_Description = Nothing
        Me.btnLookupEndPrdct.R_TextBox_Value = Nothing
        Me.btnLookupEndPrdct.R_Title = Nothing
        Me.btnLookupEndPrdct.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupEndPrdct.TabIndex = 11
        Me.btnLookupEndPrdct.Text = "..."
        '
        'txtEndPrdctDesc
        '
        Me.txtEndPrdctDesc.Enabled = False
        Me.txtEndPrdctDesc.Location = New System.Drawing.Point(323, 152)
        Me.txtEndPrdctDesc.Name = "txtEndPrdctDesc"
        Me.txtEndPrdctDesc.R_ConductorGridSource = Nothing
        Me.txtEndPrdctDesc.R_ConductorSource = Nothing
        Me.txtEndPrdctDesc.R_UDT = Nothing
        Me.txtEndPrdctDesc.Size = New System.Drawing.Size(478, 20)
        Me.txtEndPrdctDesc.TabIndex = 12
        '
        'R_RadPanel1
        '
        Me.R_RadPanel1.Controls.Add(Me.rbPrdctDesc)
        Me.R_RadPanel1.Controls.Add(Me.rbPrdctCode)
        Me.R_RadPanel1.Location = New System.Drawing.Point(323, 177)
        Me.R_RadPanel1.Name = "R_RadPanel1"
        Me.R_RadPanel1.R_ConductorGridSource = Nothing
        Me.R_RadPanel1.R_ConductorSource = Nothing
        Me.R_RadPanel1.Size = New System.Drawing.Size(336, 31)
        Me.R_RadPanel1.TabIndex = 13
        '
        'rbPrdctDesc
        '
        Me.rbPrdctDesc.Location = New System.Drawing.Point(194, 7)
        Me.rbPrdctDesc.Name = "rbPrdctDesc"
        Me.rbPrdctDesc.R_ConductorGridSource = Nothing
        Me.rbPrdctDesc.R_ConductorSource = Nothing
        Me.rbPrdctDesc.R_ResourceId = "_crbPrdctDesc"
        Me.rbPrdctDesc.Size = New System.Drawing.Size(121, 18)
        Me.rbPrdctDesc.TabIndex = 1
        Me.rbPrdctDesc.Text = "_ProductDescription"
        '
        'rbPrdctCode
        '
        Me.rbPrdctCode.Location = New System.Drawing.Point(19, 7)
        Me.rbPrdctCode.Name = "rbPrdctCode"
        Me.rbPrdctCode.R_ConductorGridSource = Nothing
        Me.rbPrdctCode.R_ConductorSource = Nothing
        Me.rbPrdctCode.R_ResourceId = "_crbPrdctCode"
        Me.rbPrdctCode.Size = New System.Drawing.Size(90, 18)
        Me.rbPrdctCode.TabIndex = 0
        Me.rbPrdctCode.Text = "_ProductCode"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(161, 219)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Bold
        Me.R_RadLabel4.R_ResourceId = "_clblRepType"
        Me.R_RadLabel4.Size = New System.Drawing.Size(126, 18)
        Me.R_RadLabel4.TabIndex = 4
        Me.R_RadLabel4.Text = "_ReportType"
        '
        'R_RadPanel2
        '
        Me.R_RadPanel2.Controls.Add(Me.rbPrdctCard)
        Me.R_RadPanel2.Controls.Add(Me.rbPrdctList)
        Me.R_RadPanel2.Location = New System.Drawing.Point(323, 213)
        Me.R_RadPanel2.Name = "R_RadPanel2"
        Me.R_RadPanel2.R_ConductorGridSource = Nothing
        Me.R_RadPanel2.R_ConductorSource = Nothing
        Me.R_RadPanel2.Size = New System.Drawing.Size(336, 31)
        Me.R_RadPanel2.TabIndex = 14
        '
        'rbPrdctCard
        '
        Me.rbPrdctCard.Location = New System.Drawing.Point(194, 7)
        Me.rbPrdctCard.Name = "rbPrdctCard"
        Me.rbPrdctCard.R_ConductorGridSource = Nothing
        Me.rbPrdctCard.R_ConductorSource = Nothing
        Me.rbPrdctCard.R_ResourceId = "_crbPrdctCard"
        Me.rbPrdctCard.Size = New System.Drawing.Size(87, 18)
        Me.rbPrdctCard.TabIndex = 1
        Me.rbPrdctCard.Text = "_ProductCard"
        '
        'rbPrdctList
        '
        Me.rbPrdctList.Location = New System.Drawing.Point(19, 7)
        Me.rbPrdctList.Name = "rbPrdctList"
        Me.rbPrdctList.R_ConductorGridSource = Nothing
        Me.rbPrdctList.R_ConductorSource = Nothing
        Me.rbPrdctList.R_ResourceId = "_crbPrdctList"
        Me.rbPrdctList.Size = New System.Drawing.Size(81, 18)
        Me.rbPrdctList.TabIndex = 0
        Me.rbPrdctList.Text = "_ProductList"
        '
        'cbPrintInacPrdct
        '
        Me.cbPrintInacPrdct.Location = New System.Drawing.Point(161, 255)
        Me.cbPrintInacPrdct.Name = "cbPrintInacPrdct"
        Me.cbPrintInacPrdct.R_ConductorGridSource = Nothing
        Me.cbPrintInacPrdct.R_ConductorSource = Nothing
        Me.cbPrintInacPrdct.R_ResourceId = "_cbPrintInacPrdct"
        Me.cbPrintInacPrdct.Size = New System.Drawing.Size(126, 18)
        Me.cbPrintInacPrdct.TabIndex = 15
        Me.cbPrintInacPrdct.Text = "_PrintInactiveProduct"
        '
        'cbGrpByCat
        '
        Me.cbGrpByCat.Location = New System.Drawing.Point(335, 255)
        Me.cbGrpByCat.Name = "cbGrpByCat"
        Me.cbGrpByCat.R_ConductorGridSource = Nothing
        Me.cbGrpByCat.R_ConductorSource = Nothing
        Me.cbGrpByCat.R_ResourceId = "_cbGrpByCat"
        Me.cbGrpByCat.Size = New System.Drawing.Size(114, 18)
        Me.cbGrpByCat.TabIndex = 16
        Me.cbGrpByCat.Text = "_GroupByCategory"
        '
        'cbWithUnitRepCost
        '
        Me.cbWithUnitRepCost.Location = New System.Drawing.Point(485, 255)
        Me.cbWithUnitRepCost.Name = "cbWithUnitRepCost"
        Me.cbWithUnitRepCost.R_ConductorGridSource = Nothing
        Me.cbWithUnitRepCost.R_ConductorSource = Nothing
        Me.cbWithUnitRepCost.R_ResourceId = "_cbWithUnitRepCost"
        Me.cbWithUnitRepCost.Size = New System.Drawing.Size(156, 18)
        Me.cbWithUnitRepCost.TabIndex = 17
        Me.cbWithUnitRepCost.Text = "_WithUnit&ReplacementCost"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(161, 301)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.R_NoDataMessage = ""
        Me.btnPrint.R_ReportTitle = Nothing
        Me.btnPrint.R_UseAppFontName = False
        Me.btnPrint.Size = New System.Drawing.Size(474, 84)
        Me.btnPrint.TabIndex = 18
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'GSM043004
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.cbWithUnitRepCost)
        Me.Controls.Add(Me.cbGrpByCat)
        Me.Controls.Add(Me.cbPrintInacPrdct)
        Me.Controls.Add(Me.R_RadPanel2)
        Me.Controls.Add(Me.R_RadLabel4)
        Me.Controls.Add(Me.R_RadPanel1)
        Me.Controls.Add(Me.txtEndPrdctDesc)
        Me.Controls.Add(Me.btnLookupEndPrdct)
        Me.Controls.Add(Me.txtEndPrdctCode)
        Me.Controls.Add(Me.txtBegPrdctDesc)
        Me.Controls.Add(Me.btnLookupBegPrdct)
        Me.Controls.Add(Me.txtBegPrdctCode)
        Me.Controls.Add(Me.txtJrnGrpDesc)
        Me.Controls.Add(Me.btnLookupJrnGrp)
        Me.Controls.Add(Me.txtJrnGrpCode)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.cbJournalGroup)
        Me.Name = "GSM043004"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.cbJournalGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJrnGrpCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupJrnGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJrnGrpDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBegPrdctCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupBegPrdct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBegPrdctDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndPrdctCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupEndPrdct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndPrdctDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadPanel1.ResumeLayout(False)
        Me.R_RadPanel1.PerformLayout()
        CType(Me.rbPrdctDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbPrdctCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadPanel2.ResumeLayout(False)
        Me.R_RadPanel2.PerformLayout()
        CType(Me.rbPrdctCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbPrdctList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPrintInacPrdct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbGrpByCat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbWithUnitRepCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbJournalGroup As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtJrnGrpCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookupJrnGrp As R_FrontEnd.R_LookUp
    Friend WithEvents txtJrnGrpDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtBegPrdctCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookupBegPrdct As R_FrontEnd.R_LookUp
    Friend WithEvents txtBegPrdctDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtEndPrdctCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookupEndPrdct As R_FrontEnd.R_LookUp
    Friend WithEvents txtEndPrdctDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadPanel1 As R_FrontEnd.R_RadPanel
    Friend WithEvents rbPrdctDesc As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rbPrdctCode As R_FrontEnd.R_RadRadioButton
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadPanel2 As R_FrontEnd.R_RadPanel
    Friend WithEvents rbPrdctCard As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rbPrdctList As R_FrontEnd.R_RadRadioButton
    Friend WithEvents cbPrintInacPrdct As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbGrpByCat As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbWithUnitRepCost As R_FrontEnd.R_RadCheckBox
    Friend WithEvents btnPrint As R_FrontEnd.R_CrystalOptionButton
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
End Class
