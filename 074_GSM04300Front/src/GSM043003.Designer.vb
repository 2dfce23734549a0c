<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM043003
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
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.btnProcess = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtReqMasterDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtReqMasterCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtDeptDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookupReqMaster = New R_FrontEnd.R_LookUp(Me.components)
        Me.btnLookupDept = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtDeptCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtPrdctName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPrdctId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReqMasterDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReqMasterCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupReqMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrdctName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrdctId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.btnProcess)
        Me.R_RadGroupBox1.Controls.Add(Me.txtReqMasterDesc)
        Me.R_RadGroupBox1.Controls.Add(Me.txtReqMasterCode)
        Me.R_RadGroupBox1.Controls.Add(Me.txtDeptDesc)
        Me.R_RadGroupBox1.Controls.Add(Me.btnLookupReqMaster)
        Me.R_RadGroupBox1.Controls.Add(Me.btnLookupDept)
        Me.R_RadGroupBox1.Controls.Add(Me.txtDeptCode)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.HeaderAlignment = Telerik.WinControls.UI.HeaderAlignment.Center
        Me.R_RadGroupBox1.HeaderText = "_AddToPRMaster"
        Me.R_RadGroupBox1.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(313, 71)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_cgbPrAddToPRMas"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(605, 176)
        Me.R_RadGroupBox1.TabIndex = 7
        Me.R_RadGroupBox1.Text = "_AddToPRMaster"
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(463, 128)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        Me.btnProcess.R_ResourceId = "_cbtnPrProcess"
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 8
        Me.btnProcess.Text = "_Process"
        '
        'txtReqMasterDesc
        '
        Me.txtReqMasterDesc.Enabled = False
        Me.txtReqMasterDesc.Location = New System.Drawing.Point(263, 80)
        Me.txtReqMasterDesc.Name = "txtReqMasterDesc"
        Me.txtReqMasterDesc.R_ConductorGridSource = Nothing
        Me.txtReqMasterDesc.R_ConductorSource = Nothing
        Me.txtReqMasterDesc.R_UDT = Nothing
        Me.txtReqMasterDesc.Size = New System.Drawing.Size(285, 20)
        Me.txtReqMasterDesc.TabIndex = 7
        '
        'txtReqMasterCode
        '
        Me.txtReqMasterCode.Location = New System.Drawing.Point(132, 80)
        Me.txtReqMasterCode.Name = "txtReqMasterCode"
        Me.txtReqMasterCode.R_ConductorGridSource = Nothing
        Me.txtReqMasterCode.R_ConductorSource = Nothing
        Me.txtReqMasterCode.R_UDT = Nothing
        Me.txtReqMasterCode.Size = New System.Drawing.Size(100, 20)
        Me.txtReqMasterCode.TabIndex = 6
        '
        'txtDeptDesc
        '
        Me.txtDeptDesc.Enabled = False
        Me.txtDeptDesc.Location = New System.Drawing.Point(263, 47)
        Me.txtDeptDesc.Name = "txtDeptDesc"
        Me.txtDeptDesc.R_ConductorGridSource = Nothing
        Me.txtDeptDesc.R_ConductorSource = Nothing
        Me.txtDeptDesc.R_UDT = Nothing
        Me.txtDeptDesc.Size = New System.Drawing.Size(285, 20)
        Me.txtDeptDesc.TabIndex = 5
        '
        'btnLookupReqMaster
        '
        Me.btnLookupReqMaster.Location = New System.Drawing.Point(232, 80)
        Me.btnLookupReqMaster.Name = "btnLookupReqMaster"
        Me.btnLookupReqMaster.R_ConductorGridSource = Nothing
        Me.btnLookupReqMaster.R_ConductorSource = Nothing
        Me.btnLookupReqMaster.R_DescriptionId = Nothing
        Me.btnLookupReqMaster.R_Field_Description = ""
        Me.btnLookupReqMaster.R_Field_Value = ""
        Me.btnLookupReqMaster.R_ResourceId = Nothing
        Me.btnLookupReqMaster.R_TextBox_Description = Nothing
        Me.btnLookupReqMaster.R_TextBox_Value = Nothing
        Me.btnLookupReqMaster.R_Title = Nothing
        Me.btnLookupReqMaster.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupReqMaster.TabIndex = 4
        Me.btnLookupReqMaster.Text = "..."
        '
        'btnLookupDept
        '
        Me.btnLookupDept.Location = New System.Drawing.Point(232, 47)
        Me.btnLookupDept.Name = "btnLookupDept"
        Me.btnLookupDept.R_ConductorGridSource = Nothing
        Me.btnLookupDept.R_ConductorSource = Nothing
        Me.btnLookupDept.R_DescriptionId = Nothing
        Me.btnLookupDept.R_Field_Description = ""
        Me.btnLookupDept.R_Field_Value = ""
        Me.btnLookupDept.R_ResourceId = Nothing
        Me.btnLookupDept.R_TextBox_Description = Nothing
        Me.btnLookupDept.R_TextBox_Value = Nothing
        Me.btnLookupDept.R_Title = Nothing
        Me.btnLookupDept.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupDept.TabIndex = 3
        Me.btnLookupDept.Text = "..."
        '
        'txtDeptCode
        '
        Me.txtDeptCode.Location = New System.Drawing.Point(132, 47)
        Me.txtDeptCode.Name = "txtDeptCode"
        Me.txtDeptCode.R_ConductorGridSource = Nothing
        Me.txtDeptCode.R_ConductorSource = Nothing
        Me.txtDeptCode.R_UDT = Nothing
        Me.txtDeptCode.Size = New System.Drawing.Size(100, 20)
        Me.txtDeptCode.TabIndex = 2
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(26, 81)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.DefaultFont
        Me.R_RadLabel3.R_ResourceId = "_clblPrReqMaster"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 1
        Me.R_RadLabel3.Text = "_RquestMaster"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(26, 48)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.DefaultFont
        Me.R_RadLabel2.R_ResourceId = "_clblPrDept"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 0
        Me.R_RadLabel2.Text = "_Department"
        '
        'txtPrdctName
        '
        Me.txtPrdctName.Enabled = False
        Me.txtPrdctName.Location = New System.Drawing.Point(539, 34)
        Me.txtPrdctName.Name = "txtPrdctName"
        Me.txtPrdctName.R_ConductorGridSource = Nothing
        Me.txtPrdctName.R_ConductorSource = Nothing
        Me.txtPrdctName.R_UDT = Nothing
        Me.txtPrdctName.Size = New System.Drawing.Size(379, 20)
        Me.txtPrdctName.TabIndex = 6
        '
        'txtPrdctId
        '
        Me.txtPrdctId.Enabled = False
        Me.txtPrdctId.Location = New System.Drawing.Point(439, 34)
        Me.txtPrdctId.Name = "txtPrdctId"
        Me.txtPrdctId.R_ConductorGridSource = Nothing
        Me.txtPrdctId.R_ConductorSource = Nothing
        Me.txtPrdctId.R_UDT = Nothing
        Me.txtPrdctId.Size = New System.Drawing.Size(100, 20)
        Me.txtPrdctId.TabIndex = 5
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(313, 35)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.DefaultFont
        Me.R_RadLabel1.R_ResourceId = "_clblPrPrdct"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 4
        Me.R_RadLabel1.Text = "_Product"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'GSM043003
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.txtPrdctName)
        Me.Controls.Add(Me.txtPrdctId)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GSM043003"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(false)
        Me.R_RadGroupBox1.PerformLayout
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReqMasterDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReqMasterCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupReqMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrdctName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrdctId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton
    Friend WithEvents txtReqMasterDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtReqMasterCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtDeptDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookupReqMaster As R_FrontEnd.R_LookUp
    Friend WithEvents btnLookupDept As R_FrontEnd.R_LookUp
    Friend WithEvents txtDeptCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtPrdctName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPrdctId As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
End Class
