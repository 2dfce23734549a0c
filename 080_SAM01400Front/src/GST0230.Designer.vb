<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GST0230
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
        Me.rrbOk = New R_FrontEnd.R_RadButton(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rrbOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(12, 12)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel1.R_ResourceId = Nothing
        Me.R_RadLabel1.Size = New System.Drawing.Size(408, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "All user will be force to change password at their next successful login"
        '
        'rrbOk
        '
        Me.rrbOk.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.rrbOk.Location = New System.Drawing.Point(426, 9)
        Me.rrbOk.Name = "rrbOk"
        Me.rrbOk.R_ConductorGridSource = Nothing
        Me.rrbOk.R_ConductorSource = Nothing
        Me.rrbOk.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.rrbOk.R_ResourceId = Nothing
        Me.rrbOk.Size = New System.Drawing.Size(110, 24)
        Me.rrbOk.TabIndex = 2
        Me.rrbOk.Text = "OK"
        '
        'GST0230
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1142, 563)
        Me.Controls.Add(Me.rrbOk)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GST0230"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Force Expiration"
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rrbOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents rrbOk As R_FrontEnd.R_RadButton
End Class
