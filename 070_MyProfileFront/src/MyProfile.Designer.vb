<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyProfile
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
        Me.dtpLastUpdate = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.conDetail = New R_FrontEnd.R_Conductor(Me.components)
        Me.txtPosition = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtEmail = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUsername = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUserID = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnPopupChangePass = New R_FrontEnd.R_PopUp(Me.components)
        Me.R_Edit1 = New R_FrontEnd.R_Edit(Me.components)
        Me.R_Save1 = New R_FrontEnd.R_Save(Me.components)
        Me.R_Cancel1 = New R_FrontEnd.R_Cancel(Me.components)
        Me.cmbCultureUI = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.bsCultureUI = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.dtpLastUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPopupChangePass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCultureUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCultureUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.cmbCultureUI)
        Me.R_RadGroupBox1.Controls.Add(Me.dtpLastUpdate)
        Me.R_RadGroupBox1.Controls.Add(Me.txtPosition)
        Me.R_RadGroupBox1.Controls.Add(Me.txtEmail)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUsername)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUserID)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel6)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel7)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel4)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.Font = New System.Drawing.Font("Calibri", 15.0!)
        Me.R_RadGroupBox1.HeaderText = "User Information"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Title
        Me.R_RadGroupBox1.R_ResourceId = "_UserInformation"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(422, 242)
        Me.R_RadGroupBox1.TabIndex = 0
        Me.R_RadGroupBox1.Text = "User Information"
        '
        'dtpLastUpdate
        '
        Me.dtpLastUpdate.CustomFormat = "dd MMM yyyy"
        Me.dtpLastUpdate.DataBindings.Add(New System.Windows.Forms.Binding("NullableValue", Me.bsDetail, "_DLAST_UPDATE_PSWD", True))
        Me.dtpLastUpdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLastUpdate.Location = New System.Drawing.Point(182, 125)
        Me.dtpLastUpdate.Name = "dtpLastUpdate"
        Me.dtpLastUpdate.R_ConductorGridSource = Nothing
        Me.dtpLastUpdate.R_ConductorSource = Me.conDetail
        Me.dtpLastUpdate.R_EnableADD = True
        Me.dtpLastUpdate.Size = New System.Drawing.Size(196, 20)
        Me.dtpLastUpdate.TabIndex = 14
        Me.dtpLastUpdate.TabStop = False
        Me.dtpLastUpdate.Text = "13 Jul 2015"
        Me.dtpLastUpdate.Value = New Date(2015, 7, 13, 13, 36, 6, 492)
        '
        'conDetail
        '
        Me.conDetail.R_BindingSource = Me.bsDetail
        Me.conDetail.R_ConductorParent = Nothing
        Me.conDetail.R_IsHeader = True
        Me.conDetail.R_RadGroupBox = Nothing
        '
        'txtPosition
        '
        Me.txtPosition.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPOSITION", True))
        Me.txtPosition.Location = New System.Drawing.Point(182, 151)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.R_ConductorGridSource = Nothing
        Me.txtPosition.R_ConductorSource = Me.conDetail
        Me.txtPosition.R_EnableADD = True
        Me.txtPosition.R_UDT = Nothing
        Me.txtPosition.Size = New System.Drawing.Size(196, 20)
        Me.txtPosition.TabIndex = 12
        '
        'txtEmail
        '
        Me.txtEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CEMAIL_ADDRESS", True))
        Me.txtEmail.Location = New System.Drawing.Point(182, 99)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.R_ConductorGridSource = Nothing
        Me.txtEmail.R_ConductorSource = Me.conDetail
        Me.txtEmail.R_EnableADD = True
        Me.txtEmail.R_EnableEDIT = True
        Me.txtEmail.R_UDT = Nothing
        Me.txtEmail.Size = New System.Drawing.Size(196, 20)
        Me.txtEmail.TabIndex = 9
        '
        'txtUsername
        '
        Me.txtUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CUSER_NAME", True))
        Me.txtUsername.Location = New System.Drawing.Point(182, 70)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.R_ConductorGridSource = Nothing
        Me.txtUsername.R_ConductorSource = Me.conDetail
        Me.txtUsername.R_EnableADD = True
        Me.txtUsername.R_EnableEDIT = True
        Me.txtUsername.R_UDT = Nothing
        Me.txtUsername.Size = New System.Drawing.Size(196, 20)
        Me.txtUsername.TabIndex = 8
        '
        'txtUserID
        '
        Me.txtUserID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CUSER_ID", True))
        Me.txtUserID.Location = New System.Drawing.Point(182, 41)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.R_ConductorGridSource = Nothing
        Me.txtUserID.R_ConductorSource = Me.conDetail
        Me.txtUserID.R_EnableADD = True
        Me.txtUserID.R_UDT = Nothing
        Me.txtUserID.Size = New System.Drawing.Size(196, 20)
        Me.txtUserID.TabIndex = 7
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(33, 177)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel6.R_ResourceId = "_Culture"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 6
        Me.R_RadLabel6.Text = "Culture"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(33, 152)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel7.R_ResourceId = "_Position"
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 5
        Me.R_RadLabel7.Text = "Position"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(33, 126)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel3.R_ResourceId = "_LastUpdatePassword"
        Me.R_RadLabel3.Size = New System.Drawing.Size(120, 18)
        Me.R_RadLabel3.TabIndex = 3
        Me.R_RadLabel3.Text = "Last Update Password"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(33, 100)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel4.R_ResourceId = "_Email"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 2
        Me.R_RadLabel4.Text = "Email"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(33, 71)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel2.R_ResourceId = "_Username"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "Username"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(33, 42)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.R_RadLabel1.R_ResourceId = "_UserID"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "User ID"
        '
        'btnPopupChangePass
        '
        Me.btnPopupChangePass.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnPopupChangePass.Location = New System.Drawing.Point(335, 261)
        Me.btnPopupChangePass.Name = "btnPopupChangePass"
        Me.btnPopupChangePass.R_ConductorGridSource = Nothing
        Me.btnPopupChangePass.R_ConductorSource = Me.conDetail
        Me.btnPopupChangePass.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.btnPopupChangePass.R_ResourceId = "_ChangePassword"
        Me.btnPopupChangePass.R_Title = Nothing
        Me.btnPopupChangePass.Size = New System.Drawing.Size(100, 24)
        Me.btnPopupChangePass.TabIndex = 15
        Me.btnPopupChangePass.Text = "Change Password"
        '
        'R_Edit1
        '
        Me.R_Edit1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Edit1.Location = New System.Drawing.Point(17, 261)
        Me.R_Edit1.Name = "R_Edit1"
        Me.R_Edit1.R_ConductorSource = Me.conDetail
        Me.R_Edit1.R_ResourceId = Nothing
        Me.R_Edit1.Size = New System.Drawing.Size(100, 24)
        Me.R_Edit1.TabIndex = 16
        Me.R_Edit1.Text = "R_Edit1"
        '
        'R_Save1
        '
        Me.R_Save1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Save1.Location = New System.Drawing.Point(123, 261)
        Me.R_Save1.Name = "R_Save1"
        Me.R_Save1.R_ConductorSource = Me.conDetail
        Me.R_Save1.R_ResourceId = Nothing
        Me.R_Save1.Size = New System.Drawing.Size(100, 24)
        Me.R_Save1.TabIndex = 0
        Me.R_Save1.Text = "R_Save1"
        '
        'R_Cancel1
        '
        Me.R_Cancel1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.R_Cancel1.Location = New System.Drawing.Point(229, 261)
        Me.R_Cancel1.Name = "R_Cancel1"
        Me.R_Cancel1.R_ConductorSource = Me.conDetail
        Me.R_Cancel1.R_ResourceId = Nothing
        Me.R_Cancel1.Size = New System.Drawing.Size(100, 24)
        Me.R_Cancel1.TabIndex = 0
        Me.R_Cancel1.Text = "R_Cancel1"
        '
        'cmbCultureUI
        '
        Me.cmbCultureUI.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsDetail, "_CCULTURE_ID", True))
        Me.cmbCultureUI.DataSource = Me.bsCultureUI
        Me.cmbCultureUI.DisplayMember = "CDESC"
        Me.cmbCultureUI.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.cmbCultureUI.Location = New System.Drawing.Point(182, 177)
        Me.cmbCultureUI.Name = "cmbCultureUI"
        Me.cmbCultureUI.R_ConductorGridSource = Nothing
        Me.cmbCultureUI.R_ConductorSource = Me.conDetail
        Me.cmbCultureUI.R_EnableADD = True
        Me.cmbCultureUI.R_EnableEDIT = True
        Me.cmbCultureUI.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Normal
        Me.cmbCultureUI.Size = New System.Drawing.Size(196, 20)
        Me.cmbCultureUI.TabIndex = 15
        Me.cmbCultureUI.ValueMember = "CCODE"
        '
        'bsDetail
        '
        Me.bsDetail.DataSource = GetType(MyProfileFront.MyProfileServiceRef.MyProfileDTO)
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'bsCultureUI
        '
        Me.bsCultureUI.DataSource = GetType(CultureDTO)
        '
        'MyProfile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(448, 295)
        Me.Controls.Add(Me.R_Edit1)
        Me.Controls.Add(Me.R_Save1)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.R_Cancel1)
        Me.Controls.Add(Me.btnPopupChangePass)
        Me.Name = "MyProfile"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.dtpLastUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPopupChangePass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Edit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Save1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Cancel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCultureUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCultureUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtPosition As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtEmail As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUsername As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUserID As R_FrontEnd.R_RadTextBox
    Friend WithEvents dtpLastUpdate As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents conDetail As R_FrontEnd.R_Conductor
    Friend WithEvents bsDetail As System.Windows.Forms.BindingSource
    Friend WithEvents btnPopupChangePass As R_FrontEnd.R_PopUp
    Friend WithEvents R_Edit1 As R_FrontEnd.R_Edit
    Friend WithEvents R_Save1 As R_FrontEnd.R_Save
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents bsCultureUI As BindingSource
    Friend WithEvents cmbCultureUI As R_FrontEnd.R_RadDropDownList
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Private WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
End Class
