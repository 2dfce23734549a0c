Namespace BIMASAKTI_LookUp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LookupForm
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
        Me.bsLookup = New System.Windows.Forms.BindingSource(Me.components)
        Me.gvLookUp = New R_FrontEnd.R_RadGridView(Me.components)
        Me.R_ReturnLookUpAndFind1 = New R_FrontEnd.R_ReturnLookUpAndFind()
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnOk = New R_FrontEnd.R_RadButton(Me.components)
        CType(Me.bsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLookUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLookUp.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_ReturnLookUpAndFind1.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvLookUp
        '
        Me.gvLookUp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gvLookUp.EnableFastScrolling = True
        Me.gvLookUp.Location = New System.Drawing.Point(12, 12)
        '
        'gvLookUp.MasterTemplate
        '
        Me.gvLookUp.MasterTemplate.AllowAddNewRow = False
        Me.gvLookUp.MasterTemplate.AllowDeleteRow = False
        Me.gvLookUp.MasterTemplate.DataSource = Me.bsLookup
        Me.gvLookUp.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvLookUp.MasterTemplate.EnableFiltering = True
        Me.gvLookUp.MasterTemplate.EnableGrouping = False
        Me.gvLookUp.MasterTemplate.ShowFilteringRow = False
        Me.gvLookUp.MasterTemplate.ShowGroupedColumns = True
        Me.gvLookUp.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvLookUp.Name = "gvLookUp"
        Me.gvLookUp.R_AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.gvLookUp.R_ConductorSource = Nothing
        Me.gvLookUp.R_DataAdded = False
        Me.gvLookUp.R_GridType = R_FrontEnd.R_eGridType.Master
        Me.gvLookUp.R_NewRowText = Nothing
        Me.gvLookUp.ShowHeaderCellButtons = True
        Me.gvLookUp.Size = New System.Drawing.Size(768, 424)
        Me.gvLookUp.TabIndex = 2
        Me.gvLookUp.Text = "R_RadGridView1"
        '
        'R_ReturnLookUpAndFind1
        '
        Me.R_ReturnLookUpAndFind1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.R_ReturnLookUpAndFind1.Controls.Add(Me.btnCancel)
        Me.R_ReturnLookUpAndFind1.Controls.Add(Me.btnOk)
        Me.R_ReturnLookUpAndFind1.Location = New System.Drawing.Point(618, 437)
        Me.R_ReturnLookUpAndFind1.Name = "R_ReturnLookUpAndFind1"
        Me.R_ReturnLookUpAndFind1.R_BindingSource = Me.bsLookup
        Me.R_ReturnLookUpAndFind1.Size = New System.Drawing.Size(162, 31)
        Me.R_ReturnLookUpAndFind1.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(84, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(3, 3)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.R_ConductorGridSource = Nothing
        Me.btnOk.R_ConductorSource = Nothing
        Me.btnOk.R_DescriptionId = Nothing
        Me.btnOk.R_ResourceId = Nothing
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        '
        'LookupForm
        '
        Me.ClientSize = New System.Drawing.Size(792, 474)
        Me.Controls.Add(Me.R_ReturnLookUpAndFind1)
        Me.Controls.Add(Me.gvLookUp)
        Me.Name = "LookupForm"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.bsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLookUp.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLookUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_ReturnLookUpAndFind1.ResumeLayout(False)
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bsLookup As System.Windows.Forms.BindingSource
    Friend WithEvents gvLookUp As R_FrontEnd.R_RadGridView
    Friend WithEvents R_ReturnLookUpAndFind1 As R_FrontEnd.R_ReturnLookUpAndFind
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents btnOk As R_FrontEnd.R_RadButton
End Class
End Namespace
