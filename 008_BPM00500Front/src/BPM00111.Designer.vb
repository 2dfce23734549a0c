<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPM00111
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
        Dim GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxSelectColumn = New R_FrontEnd.R_GridViewCheckBoxSelectColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.gvBPM00111 = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvBPM00111 = New System.Windows.Forms.BindingSource(Me.components)
        Me.conGvBPM00111 = New R_FrontEnd.R_ConductorGrid(Me.components)
        Me.btnProcess = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnSaveBatch = New R_FrontEnd.R_SaveBatch(Me.components)
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.bgw = New System.ComponentModel.BackgroundWorker()
        CType(Me.gvBPM00111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBPM00111.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvBPM00111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conGvBPM00111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvBPM00111
        '
        Me.gvBPM00111.EnableFastScrolling = True
        Me.gvBPM00111.Location = New System.Drawing.Point(12, 12)
        '
        'gvBPM00111.MasterTemplate
        '
        Me.gvBPM00111.MasterTemplate.AllowAddNewRow = False
        Me.gvBPM00111.MasterTemplate.AllowDeleteRow = False
        Me.gvBPM00111.MasterTemplate.AutoGenerateColumns = False
        Me.gvBPM00111.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.DataType = GetType(Integer)
        GridViewCheckBoxColumn1.EditMode = Telerik.WinControls.UI.EditMode.OnValueChanged
        GridViewCheckBoxColumn1.EnableHeaderCheckBox = True
        GridViewCheckBoxColumn1.FieldName = "LSELECTED"
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.MinWidth = 50
        GridViewCheckBoxColumn1.Name = "LSELECTED"
        GridViewCheckBoxColumn1.R_EnableEDIT = True
        GridViewCheckBoxColumn1.R_ResourceId = "LSELECTED"
        GridViewTextBoxColumn1.FieldName = "CAPPROVAL_USER"
        GridViewTextBoxColumn1.HeaderText = "CAPPROVAL_USER"
        GridViewTextBoxColumn1.Name = "CAPPROVAL_USER"
        GridViewTextBoxColumn1.R_ResourceId = "CAPPROVAL_USER"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 170
        GridViewTextBoxColumn2.FieldName = "CUSER_NAME"
        GridViewTextBoxColumn2.HeaderText = "CUSER_NAME"
        GridViewTextBoxColumn2.Name = "CUSER_NAME"
        GridViewTextBoxColumn2.R_ResourceId = "CUSER_NAME"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 523
        Me.gvBPM00111.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.gvBPM00111.MasterTemplate.DataSource = Me.bsGvBPM00111
        Me.gvBPM00111.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvBPM00111.MasterTemplate.EnableFiltering = True
        Me.gvBPM00111.MasterTemplate.EnableGrouping = False
        Me.gvBPM00111.MasterTemplate.ShowFilteringRow = False
        Me.gvBPM00111.MasterTemplate.ShowGroupedColumns = True
        Me.gvBPM00111.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvBPM00111.Name = "gvBPM00111"
        Me.gvBPM00111.R_ConductorGridSource = Me.conGvBPM00111
        Me.gvBPM00111.R_ConductorSource = Nothing
        Me.gvBPM00111.R_DataAdded = False
        Me.gvBPM00111.R_GridType = R_FrontEnd.R_eGridType.Grid
        Me.gvBPM00111.R_NewRowText = Nothing
        Me.gvBPM00111.ShowHeaderCellButtons = True
        Me.gvBPM00111.Size = New System.Drawing.Size(761, 428)
        Me.gvBPM00111.TabIndex = 0
        Me.gvBPM00111.Text = "R_RadGridView1"
        '
        'bsGvBPM00111
        '
        Me.bsGvBPM00111.DataSource = GetType(BPM00500Common.BPM00111CommonDTO)
        '
        'conGvBPM00111
        '
        Me.conGvBPM00111.R_ConductorParent = Nothing
        Me.conGvBPM00111.R_IsHeader = True
        Me.conGvBPM00111.R_RadGroupBox = Nothing
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(541, 446)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        Me.btnProcess.R_ResourceId = "Process"
        Me.btnProcess.Size = New System.Drawing.Size(110, 24)
        Me.btnProcess.TabIndex = 1
        Me.btnProcess.Text = "Process"
        '
        'btnSaveBatch
        '
        Me.btnSaveBatch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSaveBatch.Location = New System.Drawing.Point(153, 446)
        Me.btnSaveBatch.Name = "btnSaveBatch"
        Me.btnSaveBatch.R_ConductorGrid = Nothing
        Me.btnSaveBatch.R_ResourceId = "Process"
        Me.btnSaveBatch.Size = New System.Drawing.Size(110, 24)
        Me.btnSaveBatch.TabIndex = 3
        Me.btnSaveBatch.Text = "Process"
        Me.btnSaveBatch.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(657, 446)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = "Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'bgw
        '
        '
        'BPM00111
        '
        Me.ClientSize = New System.Drawing.Size(785, 484)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSaveBatch)
        Me.Controls.Add(Me.gvBPM00111)
        Me.Controls.Add(Me.btnProcess)
        Me.Name = "BPM00111"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.gvBPM00111.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBPM00111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvBPM00111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conGvBPM00111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveBatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gvBPM00111 As R_FrontEnd.R_RadGridView
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton
    Friend WithEvents btnSaveBatch As R_FrontEnd.R_SaveBatch
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents bsGvBPM00111 As System.Windows.Forms.BindingSource
    Friend WithEvents conGvBPM00111 As R_FrontEnd.R_ConductorGrid
    Friend WithEvents bgw As System.ComponentModel.BackgroundWorker
End Class
