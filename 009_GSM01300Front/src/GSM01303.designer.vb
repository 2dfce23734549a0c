<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01303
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
        Me.R_RadPanel1 = New R_FrontEnd.R_RadPanel()
        Me.cmbAccountType = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsAccountType = New System.Windows.Forms.BindingSource(Me.components)
        Me.rdAccountName = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rdAccountNumber = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.chkIncomeStatement = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.chkBalanceSheet = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.txtEndingAccountDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtStartingAccountDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.lookEndingAccount = New R_FrontEnd.R_LookUp(Me.components)
        Me.lookStartingAccount = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtEndingAccountCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtStartingAccountCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.chkPrintByProperty = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.chkPrintPropertyAssignment = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_CrystalOptionButton1 = New R_FrontEnd.R_CrystalOptionButton()
        Me.R_ErrorProvider1 = New R_FrontEnd.R_ErrorProvider(Me.components)
        CType(Me.R_RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadPanel1.SuspendLayout()
        CType(Me.cmbAccountType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAccountType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncomeStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBalanceSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndingAccountDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartingAccountDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookEndingAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookStartingAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndingAccountCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartingAccountCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintByProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintPropertyAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadPanel1
        '
        Me.R_RadPanel1.Controls.Add(Me.cmbAccountType)
        Me.R_RadPanel1.Controls.Add(Me.rdAccountName)
        Me.R_RadPanel1.Controls.Add(Me.rdAccountNumber)
        Me.R_RadPanel1.Controls.Add(Me.chkIncomeStatement)
        Me.R_RadPanel1.Controls.Add(Me.chkBalanceSheet)
        Me.R_RadPanel1.Controls.Add(Me.txtEndingAccountDesc)
        Me.R_RadPanel1.Controls.Add(Me.txtStartingAccountDesc)
        Me.R_RadPanel1.Controls.Add(Me.lookEndingAccount)
        Me.R_RadPanel1.Controls.Add(Me.lookStartingAccount)
        Me.R_RadPanel1.Controls.Add(Me.txtEndingAccountCode)
        Me.R_RadPanel1.Controls.Add(Me.txtStartingAccountCode)
        Me.R_RadPanel1.Controls.Add(Me.chkPrintByProperty)
        Me.R_RadPanel1.Controls.Add(Me.chkPrintPropertyAssignment)
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel5)
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel4)
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadPanel1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadPanel1.Location = New System.Drawing.Point(12, 12)
        Me.R_RadPanel1.Name = "R_RadPanel1"
        Me.R_RadPanel1.R_BorderStyle = R_FrontEnd.R_eBorderStyle.PanelBeveled
        Me.R_RadPanel1.R_ConductorGridSource = Nothing
        Me.R_RadPanel1.R_ConductorSource = Nothing
        Me.R_RadPanel1.Size = New System.Drawing.Size(787, 331)
        Me.R_RadPanel1.TabIndex = 0
        '
        'cmbAccountType
        '
        Me.cmbAccountType.DataSource = Me.bsAccountType
        Me.cmbAccountType.DisplayMember = "_cGlAccountTpDesc"
        Me.cmbAccountType.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbAccountType.Location = New System.Drawing.Point(198, 49)
        Me.cmbAccountType.Name = "cmbAccountType"
        Me.cmbAccountType.R_ConductorGridSource = Nothing
        Me.cmbAccountType.R_ConductorSource = Nothing
        Me.cmbAccountType.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.cmbAccountType.Size = New System.Drawing.Size(151, 20)
        Me.cmbAccountType.TabIndex = 16
        Me.cmbAccountType.ValueMember = "_cGlAccountTp"
        '
        'bsAccountType
        '
        Me.bsAccountType.DataSource = GetType(GSM01300Front.GSM01300ServiceRef.GSM01300DTO)
        '
        'rdAccountName
        '
        Me.rdAccountName.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rdAccountName.Location = New System.Drawing.Point(349, 177)
        Me.rdAccountName.Name = "rdAccountName"
        Me.rdAccountName.R_ConductorGridSource = Nothing
        Me.rdAccountName.R_ConductorSource = Nothing
        Me.rdAccountName.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.rdAccountName.R_ResourceId = "_rdAccountName"
        Me.rdAccountName.Size = New System.Drawing.Size(109, 18)
        Me.rdAccountName.TabIndex = 15
        Me.rdAccountName.Text = "_rdAccountName"
        '
        'rdAccountNumber
        '
        Me.rdAccountNumber.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rdAccountNumber.Location = New System.Drawing.Point(197, 177)
        Me.rdAccountNumber.Name = "rdAccountNumber"
        Me.rdAccountNumber.R_ConductorGridSource = Nothing
        Me.rdAccountNumber.R_ConductorSource = Nothing
        Me.rdAccountNumber.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.rdAccountNumber.R_ResourceId = "_rdAccountNumber"
        Me.rdAccountNumber.Size = New System.Drawing.Size(120, 18)
        Me.rdAccountNumber.TabIndex = 14
        Me.rdAccountNumber.Text = "_rdAccountNumber"
        '
        'chkIncomeStatement
        '
        Me.chkIncomeStatement.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkIncomeStatement.Location = New System.Drawing.Point(349, 145)
        Me.chkIncomeStatement.Name = "chkIncomeStatement"
        Me.chkIncomeStatement.R_ConductorGridSource = Nothing
        Me.chkIncomeStatement.R_ConductorSource = Nothing
        Me.chkIncomeStatement.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.chkIncomeStatement.R_ResourceId = "_chkIncomeStatement"
        Me.chkIncomeStatement.Size = New System.Drawing.Size(134, 18)
        Me.chkIncomeStatement.TabIndex = 13
        Me.chkIncomeStatement.Text = "_chkIncomeStatement"
        '
        'chkBalanceSheet
        '
        Me.chkBalanceSheet.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkBalanceSheet.Location = New System.Drawing.Point(198, 145)
        Me.chkBalanceSheet.Name = "chkBalanceSheet"
        Me.chkBalanceSheet.R_ConductorGridSource = Nothing
        Me.chkBalanceSheet.R_ConductorSource = Nothing
        Me.chkBalanceSheet.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.chkBalanceSheet.R_ResourceId = "_chkBalanceSheet"
        Me.chkBalanceSheet.Size = New System.Drawing.Size(112, 18)
        Me.chkBalanceSheet.TabIndex = 12
        Me.chkBalanceSheet.Text = "_chkBalanceSheet"
        '
        'txtEndingAccountDesc
        '
        Me.txtEndingAccountDesc.Enabled = False
        Me.txtEndingAccountDesc.Location = New System.Drawing.Point(379, 112)
        Me.txtEndingAccountDesc.Name = "txtEndingAccountDesc"
        Me.txtEndingAccountDesc.R_ConductorGridSource = Nothing
        Me.txtEndingAccountDesc.R_ConductorSource = Nothing
        Me.txtEndingAccountDesc.R_UDT = Nothing
        Me.txtEndingAccountDesc.Size = New System.Drawing.Size(364, 20)
        Me.txtEndingAccountDesc.TabIndex = 11
        '
        'txtStartingAccountDesc
        '
        Me.txtStartingAccountDesc.Enabled = False
        Me.txtStartingAccountDesc.Location = New System.Drawing.Point(379, 80)
        Me.txtStartingAccountDesc.Name = "txtStartingAccountDesc"
        Me.txtStartingAccountDesc.R_ConductorGridSource = Nothing
        Me.txtStartingAccountDesc.R_ConductorSource = Nothing
        Me.txtStartingAccountDesc.R_UDT = Nothing
        Me.txtStartingAccountDesc.Size = New System.Drawing.Size(364, 20)
        Me.txtStartingAccountDesc.TabIndex = 8
        '
        'lookEndingAccount
        '
        Me.lookEndingAccount.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lookEndingAccount.Location = New System.Drawing.Point(349, 112)
        Me.lookEndingAccount.Name = "lookEndingAccount"
        Me.lookEndingAccount.R_ConductorGridSource = Nothing
        Me.lookEndingAccount.R_ConductorSource = Nothing
        Me.lookEndingAccount.R_DescriptionId = Nothing
        Me.lookEndingAccount.R_Field_Description = ""
        Me.lookEndingAccount.R_Field_Value = ""
        Me.lookEndingAccount.R_ResourceId = Nothing
        Me.lookEndingAccount.R_TextBox_Description = Nothing
        Me.lookEndingAccount.R_TextBox_Value = Nothing
        Me.lookEndingAccount.R_Title = Nothing
        Me.lookEndingAccount.Size = New System.Drawing.Size(30, 20)
        Me.lookEndingAccount.TabIndex = 10
        Me.lookEndingAccount.Text = "..."
        '
        'lookStartingAccount
        '
        Me.lookStartingAccount.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lookStartingAccount.Location = New System.Drawing.Point(349, 80)
        Me.lookStartingAccount.Name = "lookStartingAccount"
        Me.lookStartingAccount.R_ConductorGridSource = Nothing
        Me.lookStartingAccount.R_ConductorSource = Nothing
        Me.lookStartingAccount.R_DescriptionId = Nothing
        Me.lookStartingAccount.R_Field_Description = ""
        Me.lookStartingAccount.R_Field_Value = ""
        Me.lookStartingAccount.R_ResourceId = Nothing
        Me.lookStartingAccount.R_TextBox_Description = Nothing
        Me.lookStartingAccount.R_TextBox_Value = Nothing
        Me.lookStartingAccount.R_Title = Nothing
        Me.lookStartingAccount.Size = New System.Drawing.Size(30, 20)
        Me.lookStartingAccount.TabIndex = 7
        Me.lookStartingAccount.Text = "..."
        '
        'txtEndingAccountCode
        '
        Me.txtEndingAccountCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEndingAccountCode.Location = New System.Drawing.Point(197, 112)
        Me.txtEndingAccountCode.Name = "txtEndingAccountCode"
        Me.txtEndingAccountCode.R_ConductorGridSource = Nothing
        Me.txtEndingAccountCode.R_ConductorSource = Nothing
        Me.txtEndingAccountCode.R_UDT = Nothing
        Me.txtEndingAccountCode.Size = New System.Drawing.Size(152, 20)
        Me.txtEndingAccountCode.TabIndex = 9
        '
        'txtStartingAccountCode
        '
        Me.txtStartingAccountCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStartingAccountCode.Location = New System.Drawing.Point(197, 80)
        Me.txtStartingAccountCode.Name = "txtStartingAccountCode"
        Me.txtStartingAccountCode.R_ConductorGridSource = Nothing
        Me.txtStartingAccountCode.R_ConductorSource = Nothing
        Me.txtStartingAccountCode.R_UDT = Nothing
        Me.txtStartingAccountCode.Size = New System.Drawing.Size(152, 20)
        Me.txtStartingAccountCode.TabIndex = 6
        '
        'chkPrintByProperty
        '
        Me.chkPrintByProperty.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkPrintByProperty.Location = New System.Drawing.Point(51, 241)
        Me.chkPrintByProperty.Name = "chkPrintByProperty"
        Me.chkPrintByProperty.R_ConductorGridSource = Nothing
        Me.chkPrintByProperty.R_ConductorSource = Nothing
        Me.chkPrintByProperty.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.chkPrintByProperty.R_ResourceId = "_chkPrintByProperty"
        Me.chkPrintByProperty.Size = New System.Drawing.Size(124, 18)
        Me.chkPrintByProperty.TabIndex = 3
        Me.chkPrintByProperty.Text = "_chkPrintByProperty"
        '
        'chkPrintPropertyAssignment
        '
        Me.chkPrintPropertyAssignment.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkPrintPropertyAssignment.Location = New System.Drawing.Point(51, 209)
        Me.chkPrintPropertyAssignment.Name = "chkPrintPropertyAssignment"
        Me.chkPrintPropertyAssignment.R_ConductorGridSource = Nothing
        Me.chkPrintPropertyAssignment.R_ConductorSource = Nothing
        Me.chkPrintPropertyAssignment.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.chkPrintPropertyAssignment.R_ResourceId = "_chkPrintPropertyAssignment"
        Me.chkPrintPropertyAssignment.Size = New System.Drawing.Size(171, 18)
        Me.chkPrintPropertyAssignment.TabIndex = 2
        Me.chkPrintPropertyAssignment.Text = "_chkPrintPropertyAssignment"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(51, 177)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel5.R_ResourceId = "_lblSortBy"
        Me.R_RadLabel5.Size = New System.Drawing.Size(140, 18)
        Me.R_RadLabel5.TabIndex = 1
        Me.R_RadLabel5.Text = "_lblSortBy"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(51, 145)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel4.R_ResourceId = "_lblAccountCategory"
        Me.R_RadLabel4.Size = New System.Drawing.Size(140, 18)
        Me.R_RadLabel4.TabIndex = 1
        Me.R_RadLabel4.Text = "_lblAccountCategory"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(51, 113)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel3.R_ResourceId = "_lblEndingAccount"
        Me.R_RadLabel3.Size = New System.Drawing.Size(140, 18)
        Me.R_RadLabel3.TabIndex = 1
        Me.R_RadLabel3.Text = "_lblEndingAccount"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(51, 81)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel2.R_ResourceId = "_lblStartingAccount"
        Me.R_RadLabel2.Size = New System.Drawing.Size(140, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "_lblStartingAccount"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(51, 49)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel1.R_ResourceId = "_lblAccountType"
        Me.R_RadLabel1.Size = New System.Drawing.Size(140, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_lblAccountType"
        '
        'R_CrystalOptionButton1
        '
        Me.R_CrystalOptionButton1.Location = New System.Drawing.Point(178, 355)
        Me.R_CrystalOptionButton1.Name = "R_CrystalOptionButton1"
        Me.R_CrystalOptionButton1.R_NoDataMessage = ""
        Me.R_CrystalOptionButton1.R_ReportTitle = Nothing
        Me.R_CrystalOptionButton1.R_ShowExportButton = True
        Me.R_CrystalOptionButton1.R_ShowMainReportWithNoData = False
        Me.R_CrystalOptionButton1.R_ShowPrintButton = True
        Me.R_CrystalOptionButton1.R_Text = R_FrontEnd.R_eText.R_TextCrystalButton.Print_Option_Button
        Me.R_CrystalOptionButton1.Size = New System.Drawing.Size(474, 84)
        Me.R_CrystalOptionButton1.TabIndex = 1
        '
        'R_ErrorProvider1
        '
        Me.R_ErrorProvider1.ContainerControl = Me
        Me.R_ErrorProvider1.R_ConductorSource = Nothing
        '
        'GSM01303
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(812, 448)
        Me.Controls.Add(Me.R_CrystalOptionButton1)
        Me.Controls.Add(Me.R_RadPanel1)
        Me.Name = "GSM01303"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadPanel1.ResumeLayout(False)
        Me.R_RadPanel1.PerformLayout()
        CType(Me.cmbAccountType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAccountType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncomeStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndingAccountDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartingAccountDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookEndingAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookStartingAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndingAccountCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartingAccountCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintByProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintPropertyAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents R_RadPanel1 As R_FrontEnd.R_RadPanel
    Friend WithEvents R_CrystalOptionButton1 As R_FrontEnd.R_CrystalOptionButton
    Friend WithEvents lookStartingAccount As R_FrontEnd.R_LookUp
    Friend WithEvents txtStartingAccountCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents chkPrintByProperty As R_FrontEnd.R_RadCheckBox
    Friend WithEvents chkPrintPropertyAssignment As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents rdAccountName As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rdAccountNumber As R_FrontEnd.R_RadRadioButton
    Friend WithEvents chkIncomeStatement As R_FrontEnd.R_RadCheckBox
    Friend WithEvents chkBalanceSheet As R_FrontEnd.R_RadCheckBox
    Friend WithEvents txtEndingAccountDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtStartingAccountDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents lookEndingAccount As R_FrontEnd.R_LookUp
    Friend WithEvents txtEndingAccountCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents bsAccountType As System.Windows.Forms.BindingSource
    Friend WithEvents R_ErrorProvider1 As R_FrontEnd.R_ErrorProvider
    Friend WithEvents cmbAccountType As R_FrontEnd.R_RadDropDownList
End Class
