<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SAM01600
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
        Me.cmbDatabaseName = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.rbSameInstance = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.rbOtherInstance = New R_FrontEnd.R_RadRadioButton(Me.components)
        Me.cmbInstanceName = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.txtUserName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPass = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnConnect = New R_FrontEnd.R_RadButton(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtCompId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCompName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnValidation = New R_FrontEnd.R_RadButton(Me.components)
        Me.grpBoxInstance = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.grpBoxCredential = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.grpBoxDatabase = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.bsCmbDatabaseName = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsCmbInstanceName = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.cmbDatabaseName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbSameInstance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbOtherInstance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInstanceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnValidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBoxInstance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxInstance.SuspendLayout()
        CType(Me.grpBoxCredential, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxCredential.SuspendLayout()
        CType(Me.grpBoxDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBoxDatabase.SuspendLayout()
        CType(Me.bsCmbDatabaseName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbInstanceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbDatabaseName
        '
        Me.cmbDatabaseName.DataSource = Me.bsCmbDatabaseName
        Me.cmbDatabaseName.DisplayMember = "_DatabaseName"
        Me.cmbDatabaseName.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbDatabaseName.Location = New System.Drawing.Point(139, 37)
        Me.cmbDatabaseName.Name = "cmbDatabaseName"
        Me.cmbDatabaseName.R_ConductorGridSource = Nothing
        Me.cmbDatabaseName.R_ConductorSource = Nothing
        Me.cmbDatabaseName.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.cmbDatabaseName.Size = New System.Drawing.Size(332, 20)
        Me.cmbDatabaseName.TabIndex = 0
        Me.cmbDatabaseName.Text = " "
        Me.cmbDatabaseName.ValueMember = "_DatabaseName"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(5, 37)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel1.R_ResourceId = "_DatabaseName"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 1
        Me.R_RadLabel1.Text = "Database Name"
        '
        'rbSameInstance
        '
        Me.rbSameInstance.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rbSameInstance.Location = New System.Drawing.Point(5, 21)
        Me.rbSameInstance.Name = "rbSameInstance"
        Me.rbSameInstance.R_ConductorGridSource = Nothing
        Me.rbSameInstance.R_ConductorSource = Nothing
        Me.rbSameInstance.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rbSameInstance.R_ResourceId = "_SameInstance"
        Me.rbSameInstance.Size = New System.Drawing.Size(93, 18)
        Me.rbSameInstance.TabIndex = 2
        Me.rbSameInstance.Text = "Same Instance"
        '
        'rbOtherInstance
        '
        Me.rbOtherInstance.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.rbOtherInstance.Location = New System.Drawing.Point(5, 45)
        Me.rbOtherInstance.Name = "rbOtherInstance"
        Me.rbOtherInstance.R_ConductorGridSource = Nothing
        Me.rbOtherInstance.R_ConductorSource = Nothing
        Me.rbOtherInstance.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.rbOtherInstance.R_ResourceId = "_OtherInstance"
        Me.rbOtherInstance.Size = New System.Drawing.Size(95, 18)
        Me.rbOtherInstance.TabIndex = 3
        Me.rbOtherInstance.Text = "Other Instance"
        '
        'cmbInstanceName
        '
        Me.cmbInstanceName.DataSource = Me.bsCmbInstanceName
        Me.cmbInstanceName.DisplayMember = "_ServerName"
        Me.cmbInstanceName.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbInstanceName.Location = New System.Drawing.Point(162, 43)
        Me.cmbInstanceName.Name = "cmbInstanceName"
        Me.cmbInstanceName.R_ConductorGridSource = Nothing
        Me.cmbInstanceName.R_ConductorSource = Nothing
        Me.cmbInstanceName.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.cmbInstanceName.Size = New System.Drawing.Size(232, 20)
        Me.cmbInstanceName.TabIndex = 4
        Me.cmbInstanceName.ValueMember = "_ServerName"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(138, 30)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.R_ConductorGridSource = Nothing
        Me.txtUserName.R_ConductorSource = Nothing
        Me.txtUserName.R_UDT = Nothing
        Me.txtUserName.Size = New System.Drawing.Size(309, 20)
        Me.txtUserName.TabIndex = 6
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(138, 56)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.R_ConductorGridSource = Nothing
        Me.txtPass.R_ConductorSource = Nothing
        Me.txtPass.R_UDT = Nothing
        Me.txtPass.Size = New System.Drawing.Size(309, 20)
        Me.txtPass.TabIndex = 7
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnConnect.Location = New System.Drawing.Point(337, 82)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.R_ConductorGridSource = Nothing
        Me.btnConnect.R_ConductorSource = Nothing
        Me.btnConnect.R_DescriptionId = Nothing
        Me.btnConnect.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.btnConnect.R_ResourceId = "_Connect"
        Me.btnConnect.Size = New System.Drawing.Size(110, 24)
        Me.btnConnect.TabIndex = 8
        Me.btnConnect.Text = "Connect"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(5, 31)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel3.R_ResourceId = "_Username"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 9
        Me.R_RadLabel3.Text = "Username"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(5, 57)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel4.R_ResourceId = "_Password"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 10
        Me.R_RadLabel4.Text = "Password"
        '
        'txtCompId
        '
        Me.txtCompId.Location = New System.Drawing.Point(139, 64)
        Me.txtCompId.Name = "txtCompId"
        Me.txtCompId.R_ConductorGridSource = Nothing
        Me.txtCompId.R_ConductorSource = Nothing
        Me.txtCompId.R_UDT = Nothing
        Me.txtCompId.Size = New System.Drawing.Size(332, 20)
        Me.txtCompId.TabIndex = 11
        '
        'txtCompName
        '
        Me.txtCompName.Location = New System.Drawing.Point(139, 90)
        Me.txtCompName.Name = "txtCompName"
        Me.txtCompName.R_ConductorGridSource = Nothing
        Me.txtCompName.R_ConductorSource = Nothing
        Me.txtCompName.R_UDT = Nothing
        Me.txtCompName.Size = New System.Drawing.Size(332, 20)
        Me.txtCompName.TabIndex = 12
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(6, 91)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel5.R_ResourceId = "_CompanyName"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 14
        Me.R_RadLabel5.Text = "Company Name"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(6, 65)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.R_RadLabel6.R_ResourceId = "_CompanyID"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 13
        Me.R_RadLabel6.Text = "Company ID"
        '
        'btnValidation
        '
        Me.btnValidation.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnValidation.Location = New System.Drawing.Point(361, 116)
        Me.btnValidation.Name = "btnValidation"
        Me.btnValidation.R_ConductorGridSource = Nothing
        Me.btnValidation.R_ConductorSource = Nothing
        Me.btnValidation.R_DescriptionId = Nothing
        Me.btnValidation.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Regular
        Me.btnValidation.R_ResourceId = "_Process"
        Me.btnValidation.Size = New System.Drawing.Size(110, 24)
        Me.btnValidation.TabIndex = 15
        Me.btnValidation.Text = "Process"
        '
        'grpBoxInstance
        '
        Me.grpBoxInstance.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpBoxInstance.Controls.Add(Me.rbSameInstance)
        Me.grpBoxInstance.Controls.Add(Me.cmbInstanceName)
        Me.grpBoxInstance.Controls.Add(Me.grpBoxCredential)
        Me.grpBoxInstance.Controls.Add(Me.rbOtherInstance)
        Me.grpBoxInstance.HeaderText = "R_RadGroupBox1"
        Me.grpBoxInstance.Location = New System.Drawing.Point(12, 12)
        Me.grpBoxInstance.Name = "grpBoxInstance"
        Me.grpBoxInstance.R_ConductorGridSource = Nothing
        Me.grpBoxInstance.R_ConductorSource = Nothing
        Me.grpBoxInstance.R_ResourceId = "_InstanceOption"
        Me.grpBoxInstance.Size = New System.Drawing.Size(486, 202)
        Me.grpBoxInstance.TabIndex = 16
        Me.grpBoxInstance.Text = "R_RadGroupBox1"
        '
        'grpBoxCredential
        '
        Me.grpBoxCredential.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpBoxCredential.Controls.Add(Me.txtUserName)
        Me.grpBoxCredential.Controls.Add(Me.txtPass)
        Me.grpBoxCredential.Controls.Add(Me.btnConnect)
        Me.grpBoxCredential.Controls.Add(Me.R_RadLabel3)
        Me.grpBoxCredential.Controls.Add(Me.R_RadLabel4)
        Me.grpBoxCredential.HeaderText = "R_RadGroupBox1"
        Me.grpBoxCredential.Location = New System.Drawing.Point(24, 69)
        Me.grpBoxCredential.Name = "grpBoxCredential"
        Me.grpBoxCredential.R_ConductorGridSource = Nothing
        Me.grpBoxCredential.R_ConductorSource = Nothing
        Me.grpBoxCredential.R_ResourceId = "_OtherInstance"
        Me.grpBoxCredential.Size = New System.Drawing.Size(452, 120)
        Me.grpBoxCredential.TabIndex = 17
        Me.grpBoxCredential.Text = "R_RadGroupBox1"
        '
        'grpBoxDatabase
        '
        Me.grpBoxDatabase.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpBoxDatabase.Controls.Add(Me.R_RadLabel1)
        Me.grpBoxDatabase.Controls.Add(Me.cmbDatabaseName)
        Me.grpBoxDatabase.Controls.Add(Me.txtCompId)
        Me.grpBoxDatabase.Controls.Add(Me.btnValidation)
        Me.grpBoxDatabase.Controls.Add(Me.txtCompName)
        Me.grpBoxDatabase.Controls.Add(Me.R_RadLabel5)
        Me.grpBoxDatabase.Controls.Add(Me.R_RadLabel6)
        Me.grpBoxDatabase.Enabled = False
        Me.grpBoxDatabase.HeaderText = "R_RadGroupBox1"
        Me.grpBoxDatabase.Location = New System.Drawing.Point(12, 220)
        Me.grpBoxDatabase.Name = "grpBoxDatabase"
        Me.grpBoxDatabase.R_ConductorGridSource = Nothing
        Me.grpBoxDatabase.R_ConductorSource = Nothing
        Me.grpBoxDatabase.R_ResourceId = "_Database"
        Me.grpBoxDatabase.Size = New System.Drawing.Size(486, 153)
        Me.grpBoxDatabase.TabIndex = 18
        Me.grpBoxDatabase.Text = "R_RadGroupBox1"
        '
        'bsCmbDatabaseName
        '
        Me.bsCmbDatabaseName.DataSource = GetType(SAM01600Front.SAM01600StreamingServiceRef.DatabaseDTO)
        '
        'bsCmbInstanceName
        '
        Me.bsCmbInstanceName.DataSource = GetType(SAM01600Front.SAM01600StreamingServiceRef.ServerDTO)
        '
        'SAM01600
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(507, 382)
        Me.Controls.Add(Me.grpBoxDatabase)
        Me.Controls.Add(Me.grpBoxInstance)
        Me.Name = "SAM01600"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = " "
        CType(Me.cmbDatabaseName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbSameInstance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbOtherInstance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInstanceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnConnect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnValidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBoxInstance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxInstance.ResumeLayout(False)
        Me.grpBoxInstance.PerformLayout()
        CType(Me.grpBoxCredential, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxCredential.ResumeLayout(False)
        Me.grpBoxCredential.PerformLayout()
        CType(Me.grpBoxDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBoxDatabase.ResumeLayout(False)
        Me.grpBoxDatabase.PerformLayout()
        CType(Me.bsCmbDatabaseName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbInstanceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbDatabaseName As R_FrontEnd.R_RadDropDownList
    Friend WithEvents bsCmbDatabaseName As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents rbSameInstance As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rbOtherInstance As R_FrontEnd.R_RadRadioButton
    Friend WithEvents bsCmbInstanceName As System.Windows.Forms.BindingSource
    Friend WithEvents cmbInstanceName As R_FrontEnd.R_RadDropDownList
    Friend WithEvents txtUserName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPass As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnConnect As R_FrontEnd.R_RadButton
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtCompId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCompName As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnValidation As R_FrontEnd.R_RadButton
    Friend WithEvents grpBoxInstance As R_FrontEnd.R_RadGroupBox
    Friend WithEvents grpBoxCredential As R_FrontEnd.R_RadGroupBox
    Friend WithEvents grpBoxDatabase As R_FrontEnd.R_RadGroupBox
End Class
