<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LookUpForm
    Inherits R_FrontEnd.R_FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.bsLookup = New System.Windows.Forms.BindingSource(Me.components)
        Me.gvLookUp = New R_FrontEnd.R_RadGridView(Me.components)
        Me.R_ReturnLookUpAndFind1 = New R_FrontEnd.R_ReturnLookUpAndFind()
        Me.gvLookUp.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gvLookUp.Location = New System.Drawing.Point(12, 12)
        Me.gvLookUp.MasterTemplate.AllowAddNewRow = False
        Me.gvLookUp.MasterTemplate.AllowDeleteRow = False
        Me.gvLookUp.MasterTemplate.AutoGenerateColumns = False
        Me.gvLookUp.MasterTemplate.DataSource = Me.bsLookup
        Me.gvLookUp.MasterTemplate.EnableFiltering = True
        Me.gvLookUp.Name = "gvLookUp"
        Me.gvLookUp.R_GridType = R_FrontEnd.R_eGridType.Master
        Me.gvLookUp.Size = New System.Drawing.Size(568, 324)
        Me.R_ReturnLookUpAndFind1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.R_ReturnLookUpAndFind1.Location = New System.Drawing.Point(418, 342)
        Me.R_ReturnLookUpAndFind1.Name = "R_ReturnLookUpAndFind1"
        Me.R_ReturnLookUpAndFind1.R_BindingSource = Me.bsLookup
        Me.R_ReturnLookUpAndFind1.Size = New System.Drawing.Size(162, 31)
        Me.ClientSize = New System.Drawing.Size(592, 380)
        Me.Controls.Add(Me.R_ReturnLookUpAndFind1)
        Me.Controls.Add(Me.gvLookUp)
        Me.Name = "LookUpForm"
    End Sub
    Friend WithEvents bsLookup As System.Windows.Forms.BindingSource
    Friend WithEvents gvLookUp As R_FrontEnd.R_RadGridView
    Friend WithEvents R_ReturnLookUpAndFind1 As R_FrontEnd.R_ReturnLookUpAndFind
End Class
