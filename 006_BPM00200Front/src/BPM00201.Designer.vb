<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPM00201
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
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtDocType = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtDoc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.btnBrowes = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnSave = New R_FrontEnd.R_RadButton(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = false
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(30, 22)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel1.R_ResourceId = "_lblDocumentType"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_lblDocumentType"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = false
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(30, 46)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel2.R_ResourceId = "_lblDocument"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "_lblDocument"
        '
        'txtDocType
        '
        Me.txtDocType.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDocType.Location = New System.Drawing.Point(136, 20)
        Me.txtDocType.Name = "txtDocType"
        Me.txtDocType.R_ConductorGridSource = Nothing
        Me.txtDocType.R_ConductorSource = Nothing
        Me.txtDocType.R_UDT = Nothing
        Me.txtDocType.Size = New System.Drawing.Size(99, 20)
        Me.txtDocType.TabIndex = 2
        '
        'txtDoc
        '
        Me.txtDoc.Enabled = false
        Me.txtDoc.Location = New System.Drawing.Point(136, 44)
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.R_ConductorGridSource = Nothing
        Me.txtDoc.R_ConductorSource = Nothing
        Me.txtDoc.R_UDT = Nothing
        Me.txtDoc.Size = New System.Drawing.Size(263, 20)
        Me.txtDoc.TabIndex = 3
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = false
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(241, 22)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Label
        Me.R_RadLabel3.R_ResourceId = "_lblex"
        Me.R_RadLabel3.Size = New System.Drawing.Size(199, 18)
        Me.R_RadLabel3.TabIndex = 4
        Me.R_RadLabel3.Text = "ex: KTP / NPWP / KK / etc..."
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'btnBrowes
        '
        Me.btnBrowes.Location = New System.Drawing.Point(399, 42)
        Me.btnBrowes.Name = "btnBrowes"
        Me.btnBrowes.R_ConductorGridSource = Nothing
        Me.btnBrowes.R_ConductorSource = Nothing
        Me.btnBrowes.R_DescriptionId = Nothing
        Me.btnBrowes.R_ResourceId = Nothing
        Me.btnBrowes.Size = New System.Drawing.Size(28, 24)
        Me.btnBrowes.TabIndex = 5
        Me.btnBrowes.Text = "..."
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(317, 83)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.R_ConductorGridSource = Nothing
        Me.btnSave.R_ConductorSource = Nothing
        Me.btnSave.R_DescriptionId = Nothing
        Me.btnSave.R_ResourceId = "_Save"
        Me.btnSave.Size = New System.Drawing.Size(110, 24)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "_Save"
        '
        'BPM00201
        '
        Me.ClientSize = New System.Drawing.Size(458, 132)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnBrowes)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.txtDoc)
        Me.Controls.Add(Me.txtDocType)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "BPM00201"
        Me.RootElement.ApplyShapeToControl = true
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtDocType As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtDoc As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnBrowes As R_FrontEnd.R_RadButton
    Friend WithEvents btnSave As R_FrontEnd.R_RadButton
End Class
