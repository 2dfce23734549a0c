<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01000ChangeUserSequence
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
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cmbDept = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbDept = New System.Windows.Forms.BindingSource(Me.components)
        Me.gvUnbound = New R_FrontEnd.R_RadGridUnbound()
        Me.conChangeUserSeq = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_MoverUnbound1 = New R_FrontEnd.R_MoverUnbound()
        Me.R_ReturnPopUp1 = New R_FrontEnd.R_ReturnPopUp()
        Me.btnSaveBatch = New R_FrontEnd.R_SaveBatch(Me.components)
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbDept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUnbound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUnbound.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conChangeUserSeq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_MoverUnbound1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_ReturnPopUp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.cmbDept)
        Me.R_RadGroupBox1.Controls.Add(Me.gvUnbound)
        Me.R_RadGroupBox1.HeaderText = "_ChangeUserSequence"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_ChangeUserSequence"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(474, 373)
        Me.R_RadGroupBox1.TabIndex = 0
        Me.R_RadGroupBox1.Text = "_ChangeUserSequence"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(5, 32)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel2.R_ResourceId = "_Department"
        Me.R_RadLabel2.Size = New System.Drawing.Size(83, 18)
        Me.R_RadLabel2.TabIndex = 2
        Me.R_RadLabel2.Text = "_Department"
        '
        'cmbDept
        '
        Me.cmbDept.DataSource = Me.bsCmbDept
        Me.cmbDept.DisplayMember = "CDESC"
        Me.cmbDept.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbDept.Location = New System.Drawing.Point(94, 32)
        Me.cmbDept.Name = "cmbDept"
        Me.cmbDept.R_ConductorGridSource = Nothing
        Me.cmbDept.R_ConductorSource = Nothing
        Me.cmbDept.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.cmbDept.Size = New System.Drawing.Size(234, 20)
        Me.cmbDept.TabIndex = 1
        Me.cmbDept.ValueMember = "cCode"
        '
        'bsCmbDept
        '
        Me.bsCmbDept.DataSource = GetType(GSM01000Common.GSM01000CommonDTO)
        '
        'gvUnbound
        '
        Me.gvUnbound.Location = New System.Drawing.Point(5, 56)
        '
        '
        '
        Me.gvUnbound.MasterTemplate.AllowAddNewRow = False
        Me.gvUnbound.MasterTemplate.AllowDeleteRow = False
        Me.gvUnbound.MasterTemplate.AllowRowReorder = True
        Me.gvUnbound.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvUnbound.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvUnbound.MasterTemplate.EnableFiltering = True
        Me.gvUnbound.MasterTemplate.EnableGrouping = False
        Me.gvUnbound.MasterTemplate.EnableSorting = False
        Me.gvUnbound.MasterTemplate.ShowFilteringRow = False
        Me.gvUnbound.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvUnbound.Name = "gvUnbound"
        Me.gvUnbound.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvUnbound.R_ConductorGridSource = Me.conChangeUserSeq
        Me.gvUnbound.R_ConductorSource = Nothing
        Me.gvUnbound.ShowGroupPanel = False
        Me.gvUnbound.ShowHeaderCellButtons = True
        Me.gvUnbound.Size = New System.Drawing.Size(464, 312)
        Me.gvUnbound.TabIndex = 0
        Me.gvUnbound.Text = "R_RadGridUnbound1"
        '
        'conChangeUserSeq
        '
        Me.conChangeUserSeq.R_ConductorParent = Nothing
        Me.conChangeUserSeq.R_IsHeader = True
        Me.conChangeUserSeq.R_RadGroupBox = Nothing
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(12, 392)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel1.R_ResourceId = "_ChangeUserSequence"
        Me.R_RadLabel1.Size = New System.Drawing.Size(155, 18)
        Me.R_RadLabel1.TabIndex = 1
        Me.R_RadLabel1.Text = "_ChangeUserSequence"
        '
        'R_MoverUnbound1
        '
        Me.R_MoverUnbound1.Location = New System.Drawing.Point(493, 113)
        Me.R_MoverUnbound1.Name = "R_MoverUnbound1"
        Me.R_MoverUnbound1.R_GridUnbound = Me.gvUnbound
        Me.R_MoverUnbound1.Size = New System.Drawing.Size(46, 197)
        Me.R_MoverUnbound1.TabIndex = 3
        '
        'R_ReturnPopUp1
        '
        Me.R_ReturnPopUp1.Location = New System.Drawing.Point(325, 392)
        Me.R_ReturnPopUp1.Name = "R_ReturnPopUp1"
        Me.R_ReturnPopUp1.Size = New System.Drawing.Size(162, 31)
        Me.R_ReturnPopUp1.TabIndex = 4
        '
        'btnSaveBatch
        '
        Me.btnSaveBatch.Location = New System.Drawing.Point(506, 317)
        Me.btnSaveBatch.Name = "btnSaveBatch"
        Me.btnSaveBatch.R_ConductorGrid = Me.conChangeUserSeq
        Me.btnSaveBatch.R_ResourceId = Nothing
        Me.btnSaveBatch.Size = New System.Drawing.Size(110, 24)
        Me.btnSaveBatch.TabIndex = 5
        Me.btnSaveBatch.Text = "Save Batch"
        Me.btnSaveBatch.Visible = False
        '
        'GSM01000ChangeUserSequence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(837, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSaveBatch)
        Me.Controls.Add(Me.R_ReturnPopUp1)
        Me.Controls.Add(Me.R_MoverUnbound1)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Name = "GSM01000ChangeUserSequence"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbDept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUnbound.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUnbound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conChangeUserSeq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_MoverUnbound1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_ReturnPopUp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents gvUnbound As R_FrontEnd.R_RadGridUnbound
    Friend WithEvents R_MoverUnbound1 As R_FrontEnd.R_MoverUnbound
    Friend WithEvents R_ReturnPopUp1 As R_FrontEnd.R_ReturnPopUp
    Friend WithEvents conChangeUserSeq As R_FrontEnd.R_ConductorGrid
    Friend WithEvents cmbDept As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsCmbDept As System.Windows.Forms.BindingSource
    Friend WithEvents btnSaveBatch As R_FrontEnd.R_SaveBatch

End Class
