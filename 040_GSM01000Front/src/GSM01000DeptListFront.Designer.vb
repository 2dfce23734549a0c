<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01000DeptList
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
        Me.trvDeptList = New R_FrontEnd.R_RadTreeView(Me.components)
        Me.bsListDept = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkRestrict = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtTransactionCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtTransactionName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnOk = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.conGridDeptList = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.bgw = New System.ComponentModel.BackgroundWorker()
        CType(Me.trvDeptList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsListDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRestrict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGridDeptList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'trvDeptList
        '
        Me.trvDeptList.CheckedMember = "lAssign"
        Me.trvDeptList.ChildMember = "CDEPT_CODE"
        Me.trvDeptList.DataSource = Me.bsListDept
        Me.trvDeptList.DisplayMember = "CNODE_NAME"
        Me.trvDeptList.Location = New System.Drawing.Point(37, 69)
        Me.trvDeptList.Name = "trvDeptList"
        Me.trvDeptList.ParentMember = "CPARENT_DEPT"
        Me.trvDeptList.R_ConductorGridSource = Nothing
        Me.trvDeptList.R_ConductorSource = Nothing
        Me.trvDeptList.Size = New System.Drawing.Size(1093, 439)
        Me.trvDeptList.SpacingBetweenNodes = -1
        Me.trvDeptList.TabIndex = 0
        Me.trvDeptList.Text = "R_RadTreeView1"
        Me.trvDeptList.ValueMember = "CDEPT_CODE"
        '
        'bsListDept
        '
        Me.bsListDept.DataSource = GetType(TreeDTO)
        '
        'chkRestrict
        '
        Me.chkRestrict.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.chkRestrict.Location = New System.Drawing.Point(37, 13)
        Me.chkRestrict.Name = "chkRestrict"
        Me.chkRestrict.R_ConductorGridSource = Nothing
        Me.chkRestrict.R_ConductorSource = Nothing
        Me.chkRestrict.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Default
        Me.chkRestrict.R_ResourceId = "_RestrictEmployeebyDepartment"
        Me.chkRestrict.Size = New System.Drawing.Size(193, 18)
        Me.chkRestrict.TabIndex = 1
        Me.chkRestrict.Text = " Restrict Employee by Department"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(37, 38)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Default
        Me.R_RadLabel1.R_ResourceId = "_AllowDepartmentforTransaction"
        Me.R_RadLabel1.Size = New System.Drawing.Size(245, 18)
        Me.R_RadLabel1.TabIndex = 2
        Me.R_RadLabel1.Text = "Allow Department for Transaction "
        '
        'txtTransactionCode
        '
        Me.txtTransactionCode.Enabled = False
        Me.txtTransactionCode.Location = New System.Drawing.Point(289, 38)
        Me.txtTransactionCode.Name = "txtTransactionCode"
        Me.txtTransactionCode.R_ConductorGridSource = Nothing
        Me.txtTransactionCode.R_ConductorSource = Nothing
        Me.txtTransactionCode.R_UDT = Nothing
        Me.txtTransactionCode.Size = New System.Drawing.Size(175, 20)
        Me.txtTransactionCode.TabIndex = 3
        '
        'txtTransactionName
        '
        Me.txtTransactionName.Enabled = False
        Me.txtTransactionName.Location = New System.Drawing.Point(464, 38)
        Me.txtTransactionName.Name = "txtTransactionName"
        Me.txtTransactionName.R_ConductorGridSource = Nothing
        Me.txtTransactionName.R_ConductorSource = Nothing
        Me.txtTransactionName.R_UDT = Nothing
        Me.txtTransactionName.Size = New System.Drawing.Size(666, 20)
        Me.txtTransactionName.TabIndex = 4
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(904, 528)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.R_ConductorGridSource = Nothing
        Me.btnOk.R_ConductorSource = Nothing
        Me.btnOk.R_DescriptionId = Nothing
        Me.btnOk.R_ResourceId = "_Ok"
        Me.btnOk.Size = New System.Drawing.Size(110, 24)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(1020, 527)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "_Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'conGridDeptList
        '
        Me.conGridDeptList.R_ConductorParent = Nothing
        Me.conGridDeptList.R_IsHeader = True
        Me.conGridDeptList.R_RadGroupBox = Nothing
        '
        'GSM01000DeptList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.txtTransactionName)
        Me.Controls.Add(Me.txtTransactionCode)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.chkRestrict)
        Me.Controls.Add(Me.trvDeptList)
        Me.Name = "GSM01000DeptList"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.trvDeptList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsListDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRestrict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGridDeptList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents trvDeptList As R_FrontEnd.R_RadTreeView
    Friend WithEvents chkRestrict As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtTransactionCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtTransactionName As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnOk As R_FrontEnd.R_RadButton
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents conGridDeptList As R_FrontEnd.R_ConductorGrid
    Friend WithEvents bsListDept As System.Windows.Forms.BindingSource
    Friend WithEvents bgw As System.ComponentModel.BackgroundWorker
End Class
