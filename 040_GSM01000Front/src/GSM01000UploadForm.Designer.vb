<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GSM01000UploadForm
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
        Me.btnSelectFile = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtFile = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.opfdDocument = New System.Windows.Forms.OpenFileDialog()
        Me.BgwDocument = New System.ComponentModel.BackgroundWorker()
        Me.R_ReturnPopUp1 = New R_FrontEnd.R_ReturnPopUp()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.btnSelectFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_ReturnPopUp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.btnSelectFile)
        Me.R_RadGroupBox1.Controls.Add(Me.txtFile)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.HeaderText = "_UserLevelParametersUpload"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(3, 12)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_UserLevelParametersUpload"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(452, 72)
        Me.R_RadGroupBox1.TabIndex = 0
        Me.R_RadGroupBox1.Text = "_UserLevelParametersUpload"
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSelectFile.Location = New System.Drawing.Point(411, 39)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.R_ConductorGridSource = Nothing
        Me.btnSelectFile.R_ConductorSource = Nothing
        Me.btnSelectFile.R_DescriptionId = Nothing
        Me.btnSelectFile.R_Field_Description = ""
        Me.btnSelectFile.R_Field_Value = ""
        Me.btnSelectFile.R_ResourceId = Nothing
        Me.btnSelectFile.R_TextBox_Description = Nothing
        Me.btnSelectFile.R_TextBox_Value = Nothing
        Me.btnSelectFile.R_Title = Nothing
        Me.btnSelectFile.Size = New System.Drawing.Size(30, 20)
        Me.btnSelectFile.TabIndex = 2
        Me.btnSelectFile.Text = "..."
        '
        'txtFile
        '
        Me.txtFile.Enabled = False
        Me.txtFile.Location = New System.Drawing.Point(86, 39)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.R_ConductorGridSource = Nothing
        Me.txtFile.R_ConductorSource = Nothing
        Me.txtFile.R_UDT = Nothing
        Me.txtFile.Size = New System.Drawing.Size(324, 20)
        Me.txtFile.TabIndex = 1
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(9, 39)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eFont
        Me.R_RadLabel1.R_ResourceId = "_Upload"
        Me.R_RadLabel1.Size = New System.Drawing.Size(59, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "_Upload"
        '
        'R_ReturnPopUp1
        '
        Me.R_ReturnPopUp1.Location = New System.Drawing.Point(276, 89)
        Me.R_ReturnPopUp1.Name = "R_ReturnPopUp1"
        Me.R_ReturnPopUp1.Size = New System.Drawing.Size(162, 31)
        Me.R_ReturnPopUp1.TabIndex = 3
        '
        'GSM01000UploadForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(461, 120)
        Me.Controls.Add(Me.R_ReturnPopUp1)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Name = "GSM01000UploadForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = ""
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.btnSelectFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_ReturnPopUp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtFile As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnSelectFile As R_FrontEnd.R_LookUp
    Friend WithEvents opfdDocument As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BgwDocument As System.ComponentModel.BackgroundWorker
    Friend WithEvents R_ReturnPopUp1 As R_FrontEnd.R_ReturnPopUp
End Class
