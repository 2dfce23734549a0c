<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSB01010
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
        Me.txtDestination = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.cmbDataCode = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.txtDataDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnProcess = New R_FrontEnd.R_RadButton(Me.components)
        Me.bsCmbDataCode = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDataCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbDataCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(45, 49)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.General
        Me.R_RadLabel1.R_ResourceId = "DestinationProperty"
        Me.R_RadLabel1.Size = New System.Drawing.Size(143, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "DestinationProperty"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(45, 74)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.General
        Me.R_RadLabel2.R_ResourceId = "DataCode"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "DataCode"
        '
        'txtDestination
        '
        Me.txtDestination.Enabled = False
        Me.txtDestination.Location = New System.Drawing.Point(194, 48)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.R_ConductorGridSource = Nothing
        Me.txtDestination.R_ConductorSource = Nothing
        Me.txtDestination.R_UDT = Nothing
        Me.txtDestination.Size = New System.Drawing.Size(100, 20)
        Me.txtDestination.TabIndex = 2
        '
        'cmbDataCode
        '
        Me.cmbDataCode.DataSource = Me.bsCmbDataCode
        Me.cmbDataCode.DisplayMember = "_CDATA_CODE"
        Me.cmbDataCode.Location = New System.Drawing.Point(194, 74)
        Me.cmbDataCode.Name = "cmbDataCode"
        Me.cmbDataCode.R_ConductorGridSource = Nothing
        Me.cmbDataCode.R_ConductorSource = Nothing
        Me.cmbDataCode.Size = New System.Drawing.Size(100, 20)
        Me.cmbDataCode.TabIndex = 3
        Me.cmbDataCode.ValueMember = "_CDATA_CODE"
        '
        'txtDataDesc
        '
        Me.txtDataDesc.Enabled = False
        Me.txtDataDesc.Location = New System.Drawing.Point(300, 74)
        Me.txtDataDesc.Name = "txtDataDesc"
        Me.txtDataDesc.R_ConductorGridSource = Nothing
        Me.txtDataDesc.R_ConductorSource = Nothing
        Me.txtDataDesc.R_UDT = Nothing
        Me.txtDataDesc.Size = New System.Drawing.Size(226, 20)
        Me.txtDataDesc.TabIndex = 3
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(240, 155)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.R_ConductorGridSource = Nothing
        Me.btnProcess.R_ConductorSource = Nothing
        Me.btnProcess.R_DescriptionId = Nothing
        Me.btnProcess.R_ResourceId = "Process"
        Me.btnProcess.Size = New System.Drawing.Size(110, 55)
        Me.btnProcess.TabIndex = 4
        Me.btnProcess.Text = "Process"
        '
        'bsCmbDataCode
        '
        Me.bsCmbDataCode.DataSource = GetType(GSB01010ServiceRef.GSB01010DTO)
        '
        'GSB01010
        '
        Me.ClientSize = New System.Drawing.Size(592, 222)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.txtDataDesc)
        Me.Controls.Add(Me.cmbDataCode)
        Me.Controls.Add(Me.txtDestination)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "GSB01010"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "`"
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDataCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbDataCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtDestination As R_FrontEnd.R_RadTextBox
    Friend WithEvents cmbDataCode As R_FrontEnd.R_RadDropDownList
    Friend WithEvents txtDataDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnProcess As R_FrontEnd.R_RadButton
    Friend WithEvents bsCmbDataCode As System.Windows.Forms.BindingSource

End Class
