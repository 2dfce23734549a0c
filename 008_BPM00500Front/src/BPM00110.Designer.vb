<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPM00110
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
        Dim _CAPPROVAL_USER As R_FrontEnd.R_GridViewComboBoxColumn = New R_FrontEnd.R_GridViewComboBoxColumn()
        Dim _CAPPROVAL_USERs As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CUSER_NAME As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CCREATE_BY As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CCREATE_DATE As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.tbApprovalCd = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbApprovalNm = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.gvBPM00110 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvBPM00110 = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGvBPM00110 = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.btnMultipleAssignment2 = New R_FrontEnd.R_Detail(Me.components)
        Me.btnMultipleAssignment = New R_FrontEnd.R_PopUp(Me.components)
        Me.bsCmbUser = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbApprovalCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbApprovalNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBPM00110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBPM00110.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvBPM00110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGvBPM00110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnMultipleAssignment2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnMultipleAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(12, 14)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Strong
        Me.R_RadLabel1.R_ResourceId = "Approval"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "Approval"
        '
        'tbApprovalCd
        '
        Me.tbApprovalCd.Enabled = False
        Me.tbApprovalCd.Location = New System.Drawing.Point(118, 13)
        Me.tbApprovalCd.Name = "tbApprovalCd"
        Me.tbApprovalCd.R_ConductorGridSource = Nothing
        Me.tbApprovalCd.R_ConductorSource = Nothing
        Me.tbApprovalCd.R_UDT = Nothing
        Me.tbApprovalCd.Size = New System.Drawing.Size(133, 20)
        Me.tbApprovalCd.TabIndex = 1
        '
        'tbApprovalNm
        '
        Me.tbApprovalNm.Enabled = False
        Me.tbApprovalNm.Location = New System.Drawing.Point(257, 13)
        Me.tbApprovalNm.Name = "tbApprovalNm"
        Me.tbApprovalNm.R_ConductorGridSource = Nothing
        Me.tbApprovalNm.R_ConductorSource = Nothing
        Me.tbApprovalNm.R_UDT = Nothing
        Me.tbApprovalNm.Size = New System.Drawing.Size(311, 20)
        Me.tbApprovalNm.TabIndex = 2
        '
        'gvBPM00110
        '
        Me.gvBPM00110.EnableFastScrolling = True
        Me.gvBPM00110.Location = New System.Drawing.Point(12, 50)
        '
        '
        '
        Me.gvBPM00110.MasterTemplate.AllowEditRow = False
        Me.gvBPM00110.MasterTemplate.AutoGenerateColumns = False
        Me.gvBPM00110.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        _CAPPROVAL_USER.DataSource = Me.bsCmbUser
        _CAPPROVAL_USER.DisplayMember = "CCODE"
        _CAPPROVAL_USER.FieldName = "_CAPPROVAL_USER"
        _CAPPROVAL_USER.HeaderText = "_CAPPROVAL_USER"
        _CAPPROVAL_USER.MinWidth = 300
        _CAPPROVAL_USER.Name = "_CAPPROVAL_USER"
        _CAPPROVAL_USER.R_EnableADD = True
        _CAPPROVAL_USER.R_ResourceId = "_CAPPROVAL_USER"
        _CAPPROVAL_USER.ValueMember = "CCODE"
        _CAPPROVAL_USER.Width = 300
        _CAPPROVAL_USERs.FieldName = "_CAPPROVAL_USERs"
        _CAPPROVAL_USERs.HeaderText = "_CAPPROVAL_USERs"
        _CAPPROVAL_USERs.IsVisible = False
        _CAPPROVAL_USERs.MinWidth = 300
        _CAPPROVAL_USERs.Name = "_CAPPROVAL_USERs"
        _CAPPROVAL_USERs.R_EnableADD = True
        _CAPPROVAL_USERs.R_ResourceId = "_CAPPROVAL_USER"
        _CAPPROVAL_USERs.R_UDT = Nothing
        _CAPPROVAL_USERs.Width = 300
        _CUSER_NAME.FieldName = "_CUSER_NAME"
        _CUSER_NAME.HeaderText = "_CUSER_NAME"
        _CUSER_NAME.MinWidth = 500
        _CUSER_NAME.Name = "_CUSER_NAME"
        _CUSER_NAME.R_EnableADD = True
        _CUSER_NAME.R_ResourceId = "_CUSER_NAME"
        _CUSER_NAME.R_UDT = Nothing
        _CUSER_NAME.Width = 558
        _CCREATE_BY.FieldName = "_CCREATE_BY"
        _CCREATE_BY.HeaderText = "_CCREATE_BY"
        _CCREATE_BY.Name = "_CCREATE_BY"
        _CCREATE_BY.R_ResourceId = "_CCREATE_BY"
        _CCREATE_BY.R_UDT = Nothing
        _CCREATE_BY.Width = 214
        _CCREATE_DATE.FieldName = "_CCREATE_DATE"
        _CCREATE_DATE.HeaderText = "_CCREATE_DATE"
        _CCREATE_DATE.Name = "_CCREATE_DATE"
        _CCREATE_DATE.R_ResourceId = "_CCREATE_DATE"
        _CCREATE_DATE.R_UDT = Nothing
        _CCREATE_DATE.Width = 164
        Me.gvBPM00110.MasterTemplate.Columns.Add(_CAPPROVAL_USER)
        Me.gvBPM00110.MasterTemplate.Columns.Add(_CAPPROVAL_USERs)
        Me.gvBPM00110.MasterTemplate.Columns.Add(_CUSER_NAME)
        Me.gvBPM00110.MasterTemplate.Columns.Add(_CCREATE_BY)
        Me.gvBPM00110.MasterTemplate.Columns.Add(_CCREATE_DATE)
        Me.gvBPM00110.MasterTemplate.DataSource = Me.bsGvBPM00110
        Me.gvBPM00110.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvBPM00110.MasterTemplate.EnableFiltering = True
        Me.gvBPM00110.MasterTemplate.EnableGrouping = False
        Me.gvBPM00110.MasterTemplate.ShowFilteringRow = False
        Me.gvBPM00110.MasterTemplate.ShowGroupedColumns = True
        Me.gvBPM00110.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvBPM00110.Name = "gvBPM00110"
        Me.gvBPM00110.R_ConductorGridSource = Me.conGvBPM00110
        Me.gvBPM00110.R_ConductorSource = Nothing
        Me.gvBPM00110.R_DataAdded = False
        Me.gvBPM00110.R_NewRowText = Nothing
        Me.gvBPM00110.ShowHeaderCellButtons = True
        Me.gvBPM00110.Size = New System.Drawing.Size(1253, 483)
        Me.gvBPM00110.TabIndex = 3
        '
        'bsGvBPM00110
        '
        Me.bsGvBPM00110.DataSource = GetType(BPM00500Front.BPM00110ServiceRef.BPM00110DTO)
        '
        'conGvBPM00110
        '
        Me.conGvBPM00110.R_ConductorParent = Nothing
        Me.conGvBPM00110.R_IsHeader = True
        Me.conGvBPM00110.R_RadGroupBox = Nothing
        '
        'btnMultipleAssignment2
        '
        Me.btnMultipleAssignment2.Location = New System.Drawing.Point(523, 539)
        Me.btnMultipleAssignment2.Name = "btnMultipleAssignment2"
        Me.btnMultipleAssignment2.R_ConductorGridSource = Nothing
        Me.btnMultipleAssignment2.R_ConductorSource = Nothing
        Me.btnMultipleAssignment2.R_DescriptionId = Nothing
        Me.btnMultipleAssignment2.R_ResourceId = "MultipleAssignment"
        Me.btnMultipleAssignment2.R_Title = Nothing
        Me.btnMultipleAssignment2.Size = New System.Drawing.Size(163, 24)
        Me.btnMultipleAssignment2.TabIndex = 1
        Me.btnMultipleAssignment2.Text = "MultipleAssignment"
        Me.btnMultipleAssignment2.Visible = False
        '
        'btnMultipleAssignment
        '
        Me.btnMultipleAssignment.Location = New System.Drawing.Point(12, 539)
        Me.btnMultipleAssignment.Name = "btnMultipleAssignment"
        Me.btnMultipleAssignment.R_ConductorGridSource = Nothing
        Me.btnMultipleAssignment.R_ConductorSource = Nothing
        Me.btnMultipleAssignment.R_DescriptionId = Nothing
        Me.btnMultipleAssignment.R_ResourceId = "MultipleAssignment"
        Me.btnMultipleAssignment.R_Title = Nothing
        Me.btnMultipleAssignment.Size = New System.Drawing.Size(176, 24)
        Me.btnMultipleAssignment.TabIndex = 4
        Me.btnMultipleAssignment.Text = "MultipleAssignment"
        '
        'bsCmbUser
        '
        Me.bsCmbUser.DataSource = GetType(BPM00500Common.BPM00500StreamDTO)
        '
        'BPM00110
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.btnMultipleAssignment)
        Me.Controls.Add(Me.btnMultipleAssignment2)
        Me.Controls.Add(Me.gvBPM00110)
        Me.Controls.Add(Me.tbApprovalNm)
        Me.Controls.Add(Me.tbApprovalCd)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "BPM00110"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbApprovalCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbApprovalNm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBPM00110.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBPM00110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvBPM00110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGvBPM00110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnMultipleAssignment2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnMultipleAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents tbApprovalCd As R_FrontEnd.R_RadTextBox
    Friend WithEvents tbApprovalNm As R_FrontEnd.R_RadTextBox
    Friend WithEvents gvBPM00110 As R_FrontEnd.R_RadGridView
    Friend WithEvents btnMultipleAssignment2 As R_FrontEnd.R_Detail
    Friend WithEvents bsGvBPM00110 As System.Windows.Forms.BindingSource
    Friend WithEvents conGvBPM00110 As R_FrontEnd.R_ConductorGrid
    Friend WithEvents btnMultipleAssignment As R_FrontEnd.R_PopUp
    Friend WithEvents bsCmbUser As System.Windows.Forms.BindingSource
End Class
