<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UploadForm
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
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtProgramID = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtTemplateName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPath = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtProgramName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnBrowse = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnRtnPopup = New R_FrontEnd.R_ReturnPopUp()
        Me.btnLookup = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtTemplateID = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgramID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgramName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRtnPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(12, 24)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel1.R_ResourceId = Nothing
        Me.R_RadLabel1.Size = New System.Drawing.Size(89, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "Program ID"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(221, 24)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel2.R_ResourceId = Nothing
        Me.R_RadLabel2.Size = New System.Drawing.Size(88, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "Program Name"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(238, 61)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel3.R_ResourceId = Nothing
        Me.R_RadLabel3.Size = New System.Drawing.Size(89, 18)
        Me.R_RadLabel3.TabIndex = 2
        Me.R_RadLabel3.Text = "Template Name"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(12, 100)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel4.R_ResourceId = Nothing
        Me.R_RadLabel4.Size = New System.Drawing.Size(89, 18)
        Me.R_RadLabel4.TabIndex = 3
        Me.R_RadLabel4.Text = "File Path"
        '
        'txtProgramID
        '
        Me.txtProgramID.Enabled = False
        Me.txtProgramID.Location = New System.Drawing.Point(107, 23)
        Me.txtProgramID.Name = "txtProgramID"
        Me.txtProgramID.R_ConductorGridSource = Nothing
        Me.txtProgramID.R_ConductorSource = Nothing
        Me.txtProgramID.R_UDT = Nothing
        Me.txtProgramID.Size = New System.Drawing.Size(52, 20)
        Me.txtProgramID.TabIndex = 4
        '
        'txtTemplateName
        '
        Me.txtTemplateName.Location = New System.Drawing.Point(333, 60)
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.R_ConductorGridSource = Nothing
        Me.txtTemplateName.R_ConductorSource = Nothing
        Me.txtTemplateName.R_UDT = Nothing
        Me.txtTemplateName.Size = New System.Drawing.Size(112, 20)
        Me.txtTemplateName.TabIndex = 2
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(107, 99)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.R_ConductorGridSource = Nothing
        Me.txtPath.R_ConductorSource = Nothing
        Me.txtPath.R_UDT = Nothing
        Me.txtPath.Size = New System.Drawing.Size(314, 20)
        Me.txtPath.TabIndex = 3
        '
        'txtProgramName
        '
        Me.txtProgramName.Enabled = False
        Me.txtProgramName.Location = New System.Drawing.Point(315, 23)
        Me.txtProgramName.Name = "txtProgramName"
        Me.txtProgramName.R_ConductorGridSource = Nothing
        Me.txtProgramName.R_ConductorSource = Nothing
        Me.txtProgramName.R_UDT = Nothing
        Me.txtProgramName.Size = New System.Drawing.Size(174, 20)
        Me.txtProgramName.TabIndex = 7
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnBrowse.Location = New System.Drawing.Point(427, 97)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.R_ConductorGridSource = Nothing
        Me.btnBrowse.R_ConductorSource = Nothing
        Me.btnBrowse.R_DescriptionId = Nothing
        Me.btnBrowse.R_ResourceId = Nothing
        Me.btnBrowse.Size = New System.Drawing.Size(35, 24)
        Me.btnBrowse.TabIndex = 4
        Me.btnBrowse.Text = "..."
        '
        'btnRtnPopup
        '
        Me.btnRtnPopup.Location = New System.Drawing.Point(327, 142)
        Me.btnRtnPopup.Name = "btnRtnPopup"
        Me.btnRtnPopup.Size = New System.Drawing.Size(162, 31)
        Me.btnRtnPopup.TabIndex = 9
        '
        'btnLookup
        '
        Me.btnLookup.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnLookup.Location = New System.Drawing.Point(165, 21)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.R_ConductorGridSource = Nothing
        Me.btnLookup.R_ConductorSource = Nothing
        Me.btnLookup.R_DescriptionId = Nothing
        Me.btnLookup.R_Field_Description = ""
        Me.btnLookup.R_Field_Value = ""
        Me.btnLookup.R_ResourceId = Nothing
        Me.btnLookup.R_TextBox_Description = Nothing
        Me.btnLookup.R_TextBox_Value = Nothing
        Me.btnLookup.R_Title = Nothing
        Me.btnLookup.Size = New System.Drawing.Size(30, 20)
        Me.btnLookup.TabIndex = 0
        Me.btnLookup.Text = "..."
        '
        'txtTemplateID
        '
        Me.txtTemplateID.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTemplateID.Location = New System.Drawing.Point(107, 60)
        Me.txtTemplateID.Name = "txtTemplateID"
        Me.txtTemplateID.R_ConductorGridSource = Nothing
        Me.txtTemplateID.R_ConductorSource = Nothing
        Me.txtTemplateID.R_IsSingleByte = True
        Me.txtTemplateID.R_UDT = Nothing
        Me.txtTemplateID.Size = New System.Drawing.Size(112, 20)
        Me.txtTemplateID.TabIndex = 1
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(12, 61)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.None
        Me.R_RadLabel5.R_ResourceId = Nothing
        Me.R_RadLabel5.Size = New System.Drawing.Size(89, 18)
        Me.R_RadLabel5.TabIndex = 11
        Me.R_RadLabel5.Text = "Template ID"
        '
        'UploadForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(501, 178)
        Me.Controls.Add(Me.txtTemplateID)
        Me.Controls.Add(Me.R_RadLabel5)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.btnRtnPopup)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtProgramName)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.txtTemplateName)
        Me.Controls.Add(Me.txtProgramID)
        Me.Controls.Add(Me.R_RadLabel4)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "UploadForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Upload Form"
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgramID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgramName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRtnPopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtProgramID As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtTemplateName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPath As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtProgramName As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnBrowse As R_FrontEnd.R_RadButton
    Friend WithEvents btnRtnPopup As R_FrontEnd.R_ReturnPopUp
    Friend WithEvents btnLookup As R_FrontEnd.R_LookUp
    Friend WithEvents txtTemplateID As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
End Class
