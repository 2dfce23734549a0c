<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClearHistoryForm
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
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(components)
        Me.cmbTimeRange = New R_FrontEnd.R_RadDropDownList(components)
        Me.bsCmbTimeRange = New System.Windows.Forms.BindingSource(components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(components)
        Me.cmbUser = New R_FrontEnd.R_RadCheckedDropDownList()
        Me.bsCmbUser = New System.Windows.Forms.BindingSource(components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(components)
        Me.cmbProgram = New R_FrontEnd.R_RadCheckedDropDownList()
        Me.bsCmbProgram = New System.Windows.Forms.BindingSource(components)
        Me.lblCountData = New R_FrontEnd.R_RadLabel(components)
        Me.rtnPopup = New R_FrontEnd.R_ReturnPopUp()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTimeRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbTimeRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCountData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rtnPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(23, 18)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel1.R_ResourceId = "_TimeRange"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "R_RadLabel1"
        '
        'cmbTimeRange
        '
        Me.cmbTimeRange.DataSource = Me.bsCmbTimeRange
        Me.cmbTimeRange.DisplayMember = "CDESC"
        Me.cmbTimeRange.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbTimeRange.Location = New System.Drawing.Point(139, 18)
        Me.cmbTimeRange.Name = "cmbTimeRange"
        Me.cmbTimeRange.R_ConductorGridSource = Nothing
        Me.cmbTimeRange.R_ConductorSource = Nothing
        Me.cmbTimeRange.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.cmbTimeRange.Size = New System.Drawing.Size(166, 20)
        Me.cmbTimeRange.TabIndex = 1
        Me.cmbTimeRange.ValueMember = "CCODE"
        '
        'bsCmbTimeRange
        '
        Me.bsCmbTimeRange.DataSource = GetType(SAI00100Front.SAM01700StreamingServiceRef.CmbDTO)
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(23, 57)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel2.R_ResourceId = "_ByUser"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 2
        Me.R_RadLabel2.Text = "R_RadLabel2"
        '
        'cmbUser
        '
        Me.cmbUser.DataSource = Me.bsCmbUser
        Me.cmbUser.DisplayMember = "CDESC"
        Me.cmbUser.Location = New System.Drawing.Point(139, 51)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.R_ConductorGridSource = Nothing
        Me.cmbUser.R_ConductorSource = Nothing
        Me.cmbUser.Size = New System.Drawing.Size(166, 24)
        Me.cmbUser.TabIndex = 3
        Me.cmbUser.ValueMember = "CCODE"
        '
        'bsCmbUser
        '
        Me.bsCmbUser.DataSource = GetType(SAI00100Front.SAM01700StreamingServiceRef.CmbDTO)
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(23, 97)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel3.R_ResourceId = "_ByProgram"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 4
        Me.R_RadLabel3.Text = "R_RadLabel3"
        '
        'cmbProgram
        '
        Me.cmbProgram.DataSource = Me.bsCmbProgram
        Me.cmbProgram.DisplayMember = "CDESC"
        Me.cmbProgram.Location = New System.Drawing.Point(139, 91)
        Me.cmbProgram.Name = "cmbProgram"
        Me.cmbProgram.R_ConductorGridSource = Nothing
        Me.cmbProgram.R_ConductorSource = Nothing
        Me.cmbProgram.Size = New System.Drawing.Size(166, 24)
        Me.cmbProgram.TabIndex = 5
        Me.cmbProgram.ValueMember = "CCODE"
        '
        'bsCmbProgram
        '
        Me.bsCmbProgram.DataSource = GetType(SAI00100Front.SAM01700StreamingServiceRef.CmbDTO)
        '
        'lblCountData
        '
        Me.lblCountData.AutoSize = False
        Me.lblCountData.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.lblCountData.Location = New System.Drawing.Point(23, 125)
        Me.lblCountData.Name = "lblCountData"
        Me.lblCountData.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.lblCountData.R_ResourceId = ""
        Me.lblCountData.Size = New System.Drawing.Size(210, 18)
        Me.lblCountData.TabIndex = 6
        Me.lblCountData.Text = "R_RadLabel4"
        '
        'rtnPopup
        '
        Me.rtnPopup.Location = New System.Drawing.Point(151, 150)
        Me.rtnPopup.Name = "rtnPopup"
        Me.rtnPopup.Size = New System.Drawing.Size(162, 31)
        Me.rtnPopup.TabIndex = 7
        '
        'ClearHistoryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(325, 180)
        Me.Controls.Add(Me.rtnPopup)
        Me.Controls.Add(Me.lblCountData)
        Me.Controls.Add(Me.cmbProgram)
        Me.Controls.Add(Me.R_RadLabel3)
        Me.Controls.Add(Me.cmbUser)
        Me.Controls.Add(Me.R_RadLabel2)
        Me.Controls.Add(Me.cmbTimeRange)
        Me.Controls.Add(Me.R_RadLabel1)
        Me.Name = "ClearHistoryForm"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTimeRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbTimeRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbProgram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCountData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rtnPopup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbTimeRange As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents cmbUser As R_FrontEnd.R_RadCheckedDropDownList
    Friend WithEvents cmbProgram As R_FrontEnd.R_RadCheckedDropDownList
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents lblCountData As R_FrontEnd.R_RadLabel
    Friend WithEvents rtnPopup As R_FrontEnd.R_ReturnPopUp
    Friend WithEvents bsCmbProgram As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbUser As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbTimeRange As System.Windows.Forms.BindingSource
End Class
