<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SAM02500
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
        Dim GridViewTextBoxColumn10 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn1 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn1 As R_FrontEnd.R_GridViewCheckBoxColumn = New R_FrontEnd.R_GridViewCheckBoxColumn()
        Me.gvOutbox = New R_FrontEnd.R_RadGridView(Me.components)
        Me.bsGvOutbox = New System.Windows.Forms.BindingSource(Me.components)
        Me.conDetail = New R_FrontEnd.R_Conductor(Me.components)
        Me.bsDetail = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.dtpCreateDate = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.R_RadLabel13 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnViewSMTP = New R_FrontEnd.R_PopUp(Me.components)
        Me.R_RadLabel12 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtProgName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtProgId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel11 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtUsername = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUserId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel10 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtErrorMessage = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.dtpValidUntil = New R_FrontEnd.R_RadDateTimePicker(Me.components)
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbHTML = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbActive = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cbPriority = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.btnEmailBody = New R_FrontEnd.R_PopUp(Me.components)
        Me.txtEmailSubject = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtEmailBcc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtEmailCC = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtEmailTo = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtEmailFrom = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtEmailId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnDelete = New R_FrontEnd.R_Delete(Me.components)
        Me.btnReprocess = New R_FrontEnd.R_RadButton(Me.components)
        CType(Me.gvOutbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvOutbox.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGvOutbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.dtpCreateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnViewSMTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtErrorMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpValidUntil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbHTML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEmailBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailBcc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailCC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReprocess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gvOutbox
        '
        Me.gvOutbox.EnableFastScrolling = True
        Me.gvOutbox.Location = New System.Drawing.Point(13, 13)
        Me.gvOutbox.MasterTemplate.AllowAddNewRow = False
        Me.gvOutbox.MasterTemplate.AllowDeleteRow = False
        Me.gvOutbox.MasterTemplate.AllowEditRow = False
        Me.gvOutbox.MasterTemplate.AutoGenerateColumns = False
        Me.gvOutbox.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn10.FieldName = "_CEMAIL_ID"
        GridViewTextBoxColumn10.HeaderText = "_CEMAIL_ID"
        GridViewTextBoxColumn10.IsAutoGenerated = True
        GridViewTextBoxColumn10.Name = "_CEMAIL_ID"
        GridViewTextBoxColumn10.R_ResourceId = "_CEMAIL_ID"
        GridViewTextBoxColumn10.R_UDT = Nothing
        GridViewTextBoxColumn10.Width = 155
        GridViewTextBoxColumn11.FieldName = "_CEMAIL_FROM"
        GridViewTextBoxColumn11.HeaderText = "_CEMAIL_FROM"
        GridViewTextBoxColumn11.IsAutoGenerated = True
        GridViewTextBoxColumn11.Name = "_CEMAIL_FROM"
        GridViewTextBoxColumn11.R_ResourceId = "_CEMAIL_FROM"
        GridViewTextBoxColumn11.R_UDT = Nothing
        GridViewTextBoxColumn11.Width = 155
        GridViewTextBoxColumn12.FieldName = "_CEMAIL_TO"
        GridViewTextBoxColumn12.HeaderText = "_CEMAIL_TO"
        GridViewTextBoxColumn12.IsAutoGenerated = True
        GridViewTextBoxColumn12.Name = "_CEMAIL_TO"
        GridViewTextBoxColumn12.R_ResourceId = "_CEMAIL_TO"
        GridViewTextBoxColumn12.R_UDT = Nothing
        GridViewTextBoxColumn12.Width = 155
        GridViewTextBoxColumn1.FieldName = "_CEMAIL_SUBJECT"
        GridViewTextBoxColumn1.HeaderText = "_CEMAIL_SUBJECT"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "_CEMAIL_SUBJECT"
        GridViewTextBoxColumn1.R_ResourceId = "_CEMAIL_SUBJECT"
        GridViewTextBoxColumn1.R_UDT = Nothing
        GridViewTextBoxColumn1.Width = 155
        GridViewTextBoxColumn2.FieldName = "_CERROR_MESSAGE"
        GridViewTextBoxColumn2.HeaderText = "_CERROR_MESSAGE"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "_CERROR_MESSAGE"
        GridViewTextBoxColumn2.R_ResourceId = "_CERROR_MESSAGE"
        GridViewTextBoxColumn2.R_UDT = Nothing
        GridViewTextBoxColumn2.Width = 155
        GridViewTextBoxColumn3.FieldName = "_CPROCESS_DATE"
        GridViewTextBoxColumn3.HeaderText = "_CPROCESS_DATE"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "_CPROCESS_DATE"
        GridViewTextBoxColumn3.R_ResourceId = "_CPROCESS_DATE"
        GridViewTextBoxColumn3.R_UDT = Nothing
        GridViewTextBoxColumn3.Width = 155
        GridViewTextBoxColumn4.FieldName = "_CUSER_ID"
        GridViewTextBoxColumn4.HeaderText = "_CUSER_ID"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "_CUSER_ID"
        GridViewTextBoxColumn4.R_ResourceId = "_CUSER_ID"
        GridViewTextBoxColumn4.R_UDT = Nothing
        GridViewTextBoxColumn4.Width = 155
        GridViewCheckBoxColumn1.FieldName = "_LFLAG_ERROR"
        GridViewCheckBoxColumn1.HeaderText = "_LFLAG_ERROR"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.Name = "_LFLAG_ERROR"
        GridViewCheckBoxColumn1.R_ResourceId = "_LFLAG_ERROR"
        GridViewCheckBoxColumn1.Width = 154
        Me.gvOutbox.MasterTemplate.Columns.Add(GridViewTextBoxColumn10)
        Me.gvOutbox.MasterTemplate.Columns.Add(GridViewTextBoxColumn11)
        Me.gvOutbox.MasterTemplate.Columns.Add(GridViewTextBoxColumn12)
        Me.gvOutbox.MasterTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.gvOutbox.MasterTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.gvOutbox.MasterTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.gvOutbox.MasterTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.gvOutbox.MasterTemplate.Columns.Add(GridViewCheckBoxColumn1)
        Me.gvOutbox.MasterTemplate.DataSource = Me.bsGvOutbox
        Me.gvOutbox.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvOutbox.MasterTemplate.EnableFiltering = True
        Me.gvOutbox.MasterTemplate.EnableGrouping = False
        Me.gvOutbox.MasterTemplate.ShowFilteringRow = False
        Me.gvOutbox.MasterTemplate.ShowGroupedColumns = True
        Me.gvOutbox.MasterTemplate.ShowHeaderCellButtons = True
        Me.gvOutbox.Name = "gvOutbox"
        Me.gvOutbox.R_ConductorGridSource = Nothing
        Me.gvOutbox.R_ConductorSource = Me.conDetail
        Me.gvOutbox.R_DataAdded = False
        Me.gvOutbox.R_GridType = R_FrontEnd.R_eGridType.Standard
        Me.gvOutbox.R_NewRowText = Nothing
        Me.gvOutbox.ShowHeaderCellButtons = True
        Me.gvOutbox.Size = New System.Drawing.Size(1252, 305)
        Me.gvOutbox.TabIndex = 0
        Me.gvOutbox.Text = "R_RadGridView1"
        '
        'bsGvOutbox
        '
        Me.bsGvOutbox.DataSource = GetType(SAM02500Front.SAM02500ServiceRef.SAM02500DTO)
        '
        'conDetail
        '
        Me.conDetail.R_BindingSource = Me.bsDetail
        Me.conDetail.R_ConductorParent = Nothing
        Me.conDetail.R_IsHeader = True
        Me.conDetail.R_RadGroupBox = Nothing
        '
        'bsDetail
        '
        Me.bsDetail.DataSource = GetType(SAM02500Front.SAM02500ServiceRef.SAM02500DTO)
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.dtpCreateDate)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel13)
        Me.R_RadGroupBox1.Controls.Add(Me.btnViewSMTP)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel12)
        Me.R_RadGroupBox1.Controls.Add(Me.txtProgName)
        Me.R_RadGroupBox1.Controls.Add(Me.txtProgId)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel11)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUsername)
        Me.R_RadGroupBox1.Controls.Add(Me.txtUserId)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel10)
        Me.R_RadGroupBox1.Controls.Add(Me.txtErrorMessage)
        Me.R_RadGroupBox1.Controls.Add(Me.dtpValidUntil)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel9)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel7)
        Me.R_RadGroupBox1.Controls.Add(Me.cbHTML)
        Me.R_RadGroupBox1.Controls.Add(Me.cbActive)
        Me.R_RadGroupBox1.Controls.Add(Me.cbPriority)
        Me.R_RadGroupBox1.Controls.Add(Me.btnEmailBody)
        Me.R_RadGroupBox1.Controls.Add(Me.txtEmailSubject)
        Me.R_RadGroupBox1.Controls.Add(Me.txtEmailBcc)
        Me.R_RadGroupBox1.Controls.Add(Me.txtEmailCC)
        Me.R_RadGroupBox1.Controls.Add(Me.txtEmailTo)
        Me.R_RadGroupBox1.Controls.Add(Me.txtEmailFrom)
        Me.R_RadGroupBox1.Controls.Add(Me.txtEmailId)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel8)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel5)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel6)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel3)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel4)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel2)
        Me.R_RadGroupBox1.Controls.Add(Me.R_RadLabel1)
        Me.R_RadGroupBox1.HeaderText = "R_RadGroupBox1"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(13, 324)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_Detail"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(1136, 239)
        Me.R_RadGroupBox1.TabIndex = 1
        Me.R_RadGroupBox1.Text = "R_RadGroupBox1"
        '
        'dtpCreateDate
        '
        Me.dtpCreateDate.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsDetail, "_DCREATE_DATE", True))
        Me.dtpCreateDate.Location = New System.Drawing.Point(688, 204)
        Me.dtpCreateDate.Name = "dtpCreateDate"
        Me.dtpCreateDate.NullText = "No Date Selected"
        Me.dtpCreateDate.R_ConductorGridSource = Nothing
        Me.dtpCreateDate.R_ConductorSource = Me.conDetail
        Me.dtpCreateDate.R_EnableADD = True
        Me.dtpCreateDate.Size = New System.Drawing.Size(180, 20)
        Me.dtpCreateDate.TabIndex = 31
        Me.dtpCreateDate.TabStop = False
        Me.dtpCreateDate.Value = New Date(CType(0, Long))
        '
        'R_RadLabel13
        '
        Me.R_RadLabel13.AutoSize = False
        Me.R_RadLabel13.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel13.Location = New System.Drawing.Point(582, 205)
        Me.R_RadLabel13.Name = "R_RadLabel13"
        Me.R_RadLabel13.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel13.R_ResourceId = "_CreateDate"
        Me.R_RadLabel13.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel13.TabIndex = 30
        Me.R_RadLabel13.Text = "R_RadLabel13"
        '
        'btnViewSMTP
        '
        Me.btnViewSMTP.Location = New System.Drawing.Point(688, 178)
        Me.btnViewSMTP.Name = "btnViewSMTP"
        Me.btnViewSMTP.R_ConductorGridSource = Nothing
        Me.btnViewSMTP.R_ConductorSource = Me.conDetail
        Me.btnViewSMTP.R_DescriptionId = Nothing
        Me.btnViewSMTP.R_EnableHASDATA = True
        Me.btnViewSMTP.R_ResourceId = "_View"
        Me.btnViewSMTP.R_Title = Nothing
        Me.btnViewSMTP.Size = New System.Drawing.Size(105, 24)
        Me.btnViewSMTP.TabIndex = 29
        Me.btnViewSMTP.Text = "R_PopUp1"
        '
        'R_RadLabel12
        '
        Me.R_RadLabel12.AutoSize = False
        Me.R_RadLabel12.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel12.Location = New System.Drawing.Point(582, 181)
        Me.R_RadLabel12.Name = "R_RadLabel12"
        Me.R_RadLabel12.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel12.R_ResourceId = "_SMTP"
        Me.R_RadLabel12.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel12.TabIndex = 28
        Me.R_RadLabel12.Text = "R_RadLabel12"
        '
        'txtProgName
        '
        Me.txtProgName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPROGRAM_NAME", True))
        Me.txtProgName.Location = New System.Drawing.Point(799, 156)
        Me.txtProgName.Name = "txtProgName"
        Me.txtProgName.R_ConductorGridSource = Nothing
        Me.txtProgName.R_ConductorSource = Me.conDetail
        Me.txtProgName.R_EnableADD = True
        Me.txtProgName.R_UDT = Nothing
        Me.txtProgName.Size = New System.Drawing.Size(199, 20)
        Me.txtProgName.TabIndex = 27
        '
        'txtProgId
        '
        Me.txtProgId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CPROGRAM_ID", True))
        Me.txtProgId.Location = New System.Drawing.Point(688, 156)
        Me.txtProgId.Name = "txtProgId"
        Me.txtProgId.R_ConductorGridSource = Nothing
        Me.txtProgId.R_ConductorSource = Me.conDetail
        Me.txtProgId.R_EnableADD = True
        Me.txtProgId.R_UDT = Nothing
        Me.txtProgId.Size = New System.Drawing.Size(105, 20)
        Me.txtProgId.TabIndex = 26
        '
        'R_RadLabel11
        '
        Me.R_RadLabel11.AutoSize = False
        Me.R_RadLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel11.Location = New System.Drawing.Point(582, 157)
        Me.R_RadLabel11.Name = "R_RadLabel11"
        Me.R_RadLabel11.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel11.R_ResourceId = "_Program"
        Me.R_RadLabel11.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel11.TabIndex = 25
        Me.R_RadLabel11.Text = "R_RadLabel11"
        '
        'txtUsername
        '
        Me.txtUsername.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CUSER_NAME", True))
        Me.txtUsername.Location = New System.Drawing.Point(799, 132)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.R_ConductorGridSource = Nothing
        Me.txtUsername.R_ConductorSource = Me.conDetail
        Me.txtUsername.R_EnableADD = True
        Me.txtUsername.R_UDT = Nothing
        Me.txtUsername.Size = New System.Drawing.Size(199, 20)
        Me.txtUsername.TabIndex = 24
        '
        'txtUserId
        '
        Me.txtUserId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CUSER_ID", True))
        Me.txtUserId.Location = New System.Drawing.Point(688, 132)
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.R_ConductorGridSource = Nothing
        Me.txtUserId.R_ConductorSource = Me.conDetail
        Me.txtUserId.R_EnableADD = True
        Me.txtUserId.R_UDT = Nothing
        Me.txtUserId.Size = New System.Drawing.Size(105, 20)
        Me.txtUserId.TabIndex = 23
        '
        'R_RadLabel10
        '
        Me.R_RadLabel10.AutoSize = False
        Me.R_RadLabel10.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel10.Location = New System.Drawing.Point(582, 133)
        Me.R_RadLabel10.Name = "R_RadLabel10"
        Me.R_RadLabel10.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel10.R_ResourceId = "_CUSER_ID"
        Me.R_RadLabel10.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel10.TabIndex = 22
        Me.R_RadLabel10.Text = "R_RadLabel10"
        '
        'txtErrorMessage
        '
        Me.txtErrorMessage.AcceptsReturn = True
        Me.txtErrorMessage.AutoSize = False
        Me.txtErrorMessage.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CERROR_MESSAGE", True))
        Me.txtErrorMessage.Location = New System.Drawing.Point(688, 60)
        Me.txtErrorMessage.Multiline = True
        Me.txtErrorMessage.Name = "txtErrorMessage"
        Me.txtErrorMessage.R_ConductorGridSource = Nothing
        Me.txtErrorMessage.R_ConductorSource = Me.conDetail
        Me.txtErrorMessage.R_EnableADD = True
        Me.txtErrorMessage.R_UDT = Nothing
        Me.txtErrorMessage.Size = New System.Drawing.Size(378, 66)
        Me.txtErrorMessage.TabIndex = 21
        '
        'dtpValidUntil
        '
        Me.dtpValidUntil.Location = New System.Drawing.Point(688, 37)
        Me.dtpValidUntil.Name = "dtpValidUntil"
        Me.dtpValidUntil.NullText = "No Date Selected"
        Me.dtpValidUntil.R_ConductorGridSource = Nothing
        Me.dtpValidUntil.R_ConductorSource = Me.conDetail
        Me.dtpValidUntil.R_EnableADD = True
        Me.dtpValidUntil.Size = New System.Drawing.Size(180, 20)
        Me.dtpValidUntil.TabIndex = 20
        Me.dtpValidUntil.TabStop = False
        Me.dtpValidUntil.Value = New Date(CType(0, Long))
        '
        'R_RadLabel9
        '
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(582, 61)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel9.R_ResourceId = "_CERROR_MESSAGE"
        Me.R_RadLabel9.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel9.TabIndex = 19
        Me.R_RadLabel9.Text = "R_RadLabel9"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(582, 37)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel7.R_ResourceId = "_CPROCESS_DATE"
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 18
        Me.R_RadLabel7.Text = "R_RadLabel7"
        '
        'cbHTML
        '
        Me.cbHTML.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsDetail, "_LFLAG_HTML", True))
        Me.cbHTML.Location = New System.Drawing.Point(377, 208)
        Me.cbHTML.Name = "cbHTML"
        Me.cbHTML.R_ConductorGridSource = Nothing
        Me.cbHTML.R_ConductorSource = Me.conDetail
        Me.cbHTML.R_EnableADD = True
        Me.cbHTML.R_ResourceId = "_HTML"
        Me.cbHTML.Size = New System.Drawing.Size(106, 18)
        Me.cbHTML.TabIndex = 17
        Me.cbHTML.Text = "R_RadCheckBox1"
        '
        'cbActive
        '
        Me.cbActive.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsDetail, "_LFLAG_ACTIVE", True))
        Me.cbActive.Location = New System.Drawing.Point(252, 209)
        Me.cbActive.Name = "cbActive"
        Me.cbActive.R_ConductorGridSource = Nothing
        Me.cbActive.R_ConductorSource = Me.conDetail
        Me.cbActive.R_EnableADD = True
        Me.cbActive.R_ResourceId = "_Active"
        Me.cbActive.Size = New System.Drawing.Size(106, 18)
        Me.cbActive.TabIndex = 16
        Me.cbActive.Text = "R_RadCheckBox1"
        '
        'cbPriority
        '
        Me.cbPriority.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsDetail, "_LFLAG_PRIORITY", True))
        Me.cbPriority.Location = New System.Drawing.Point(127, 209)
        Me.cbPriority.Name = "cbPriority"
        Me.cbPriority.R_ConductorGridSource = Nothing
        Me.cbPriority.R_ConductorSource = Me.conDetail
        Me.cbPriority.R_EnableADD = True
        Me.cbPriority.R_ResourceId = "_Priority"
        Me.cbPriority.Size = New System.Drawing.Size(106, 18)
        Me.cbPriority.TabIndex = 15
        Me.cbPriority.Text = "R_RadCheckBox1"
        '
        'btnEmailBody
        '
        Me.btnEmailBody.Location = New System.Drawing.Point(127, 179)
        Me.btnEmailBody.Name = "btnEmailBody"
        Me.btnEmailBody.R_ConductorGridSource = Nothing
        Me.btnEmailBody.R_ConductorSource = Me.conDetail
        Me.btnEmailBody.R_DescriptionId = Nothing
        Me.btnEmailBody.R_EnableHASDATA = True
        Me.btnEmailBody.R_ResourceId = "_View"
        Me.btnEmailBody.R_Title = Nothing
        Me.btnEmailBody.Size = New System.Drawing.Size(85, 24)
        Me.btnEmailBody.TabIndex = 14
        Me.btnEmailBody.Text = "R_PopUp1"
        '
        'txtEmailSubject
        '
        Me.txtEmailSubject.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CEMAIL_SUBJECT", True))
        Me.txtEmailSubject.Location = New System.Drawing.Point(127, 156)
        Me.txtEmailSubject.Name = "txtEmailSubject"
        Me.txtEmailSubject.R_ConductorGridSource = Nothing
        Me.txtEmailSubject.R_ConductorSource = Me.conDetail
        Me.txtEmailSubject.R_EnableADD = True
        Me.txtEmailSubject.R_UDT = Nothing
        Me.txtEmailSubject.Size = New System.Drawing.Size(378, 20)
        Me.txtEmailSubject.TabIndex = 13
        '
        'txtEmailBcc
        '
        Me.txtEmailBcc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CEMAIL_BCC", True))
        Me.txtEmailBcc.Location = New System.Drawing.Point(127, 132)
        Me.txtEmailBcc.Name = "txtEmailBcc"
        Me.txtEmailBcc.R_ConductorGridSource = Nothing
        Me.txtEmailBcc.R_ConductorSource = Me.conDetail
        Me.txtEmailBcc.R_EnableADD = True
        Me.txtEmailBcc.R_UDT = Nothing
        Me.txtEmailBcc.Size = New System.Drawing.Size(378, 20)
        Me.txtEmailBcc.TabIndex = 12
        '
        'txtEmailCC
        '
        Me.txtEmailCC.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CEMAIL_CC", True))
        Me.txtEmailCC.Location = New System.Drawing.Point(127, 108)
        Me.txtEmailCC.Name = "txtEmailCC"
        Me.txtEmailCC.R_ConductorGridSource = Nothing
        Me.txtEmailCC.R_ConductorSource = Me.conDetail
        Me.txtEmailCC.R_EnableADD = True
        Me.txtEmailCC.R_UDT = Nothing
        Me.txtEmailCC.Size = New System.Drawing.Size(378, 20)
        Me.txtEmailCC.TabIndex = 11
        '
        'txtEmailTo
        '
        Me.txtEmailTo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CEMAIL_TO", True))
        Me.txtEmailTo.Location = New System.Drawing.Point(127, 84)
        Me.txtEmailTo.Name = "txtEmailTo"
        Me.txtEmailTo.R_ConductorGridSource = Nothing
        Me.txtEmailTo.R_ConductorSource = Me.conDetail
        Me.txtEmailTo.R_EnableADD = True
        Me.txtEmailTo.R_UDT = Nothing
        Me.txtEmailTo.Size = New System.Drawing.Size(378, 20)
        Me.txtEmailTo.TabIndex = 10
        '
        'txtEmailFrom
        '
        Me.txtEmailFrom.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CEMAIL_FROM", True))
        Me.txtEmailFrom.Location = New System.Drawing.Point(127, 60)
        Me.txtEmailFrom.Name = "txtEmailFrom"
        Me.txtEmailFrom.R_ConductorGridSource = Nothing
        Me.txtEmailFrom.R_ConductorSource = Me.conDetail
        Me.txtEmailFrom.R_EnableADD = True
        Me.txtEmailFrom.R_UDT = Nothing
        Me.txtEmailFrom.Size = New System.Drawing.Size(378, 20)
        Me.txtEmailFrom.TabIndex = 9
        '
        'txtEmailId
        '
        Me.txtEmailId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsDetail, "_CEMAIL_ID", True))
        Me.txtEmailId.Location = New System.Drawing.Point(127, 36)
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.R_ConductorGridSource = Nothing
        Me.txtEmailId.R_ConductorSource = Me.conDetail
        Me.txtEmailId.R_EnableADD = True
        Me.txtEmailId.R_UDT = Nothing
        Me.txtEmailId.Size = New System.Drawing.Size(378, 20)
        Me.txtEmailId.TabIndex = 8
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(21, 181)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel8.R_ResourceId = "_EmailBody"
        Me.R_RadLabel8.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel8.TabIndex = 6
        Me.R_RadLabel8.Text = "R_RadLabel8"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(21, 157)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel5.R_ResourceId = "_CEMAIL_SUBJECT"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 5
        Me.R_RadLabel5.Text = "R_RadLabel5"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(21, 133)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel6.R_ResourceId = "_EmailBCC"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 4
        Me.R_RadLabel6.Text = "R_RadLabel6"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(21, 109)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel3.R_ResourceId = "_EmailCC"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 3
        Me.R_RadLabel3.Text = "R_RadLabel3"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(21, 85)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel4.R_ResourceId = "_CEMAIL_TO"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 2
        Me.R_RadLabel4.Text = "R_RadLabel4"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(21, 61)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel2.R_ResourceId = "_CEMAIL_FROM"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 1
        Me.R_RadLabel2.Text = "R_RadLabel2"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(21, 37)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.Content
        Me.R_RadLabel1.R_ResourceId = "_CEMAIL_ID"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 0
        Me.R_RadLabel1.Text = "R_RadLabel1"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(1155, 437)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.R_ConductorSource = Me.conDetail
        Me.btnDelete.R_ResourceId = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(110, 58)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "R_Delete1"
        '
        'btnReprocess
        '
        Me.btnReprocess.Location = New System.Drawing.Point(1155, 505)
        Me.btnReprocess.Name = "btnReprocess"
        Me.btnReprocess.R_ConductorGridSource = Nothing
        Me.btnReprocess.R_ConductorSource = Me.conDetail
        Me.btnReprocess.R_DescriptionId = Nothing
        Me.btnReprocess.R_EnableHASDATA = True
        Me.btnReprocess.R_ResourceId = "_Reprocess"
        Me.btnReprocess.Size = New System.Drawing.Size(110, 58)
        Me.btnReprocess.TabIndex = 3
        Me.btnReprocess.Text = "R_RadButton1"
        '
        'SAM02500
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.btnReprocess)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.gvOutbox)
        Me.Name = "SAM02500"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.gvOutbox.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvOutbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGvOutbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        Me.R_RadGroupBox1.PerformLayout()
        CType(Me.dtpCreateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnViewSMTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtErrorMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpValidUntil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbHTML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEmailBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailBcc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailCC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReprocess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gvOutbox As R_FrontEnd.R_RadGridView
    Friend WithEvents bsGvOutbox As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents txtEmailSubject As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtEmailBcc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtEmailCC As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtEmailTo As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtEmailFrom As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtEmailId As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnEmailBody As R_FrontEnd.R_PopUp
    Friend WithEvents cbPriority As R_FrontEnd.R_RadCheckBox
    Friend WithEvents dtpValidUntil As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbHTML As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbActive As R_FrontEnd.R_RadCheckBox
    Friend WithEvents txtErrorMessage As R_FrontEnd.R_RadTextBox
    Friend WithEvents conDetail As R_FrontEnd.R_Conductor
    Friend WithEvents bsDetail As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadLabel10 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtUserId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUsername As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtProgName As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtProgId As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel12 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnViewSMTP As R_FrontEnd.R_PopUp
    Friend WithEvents dtpCreateDate As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents R_RadLabel13 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents btnReprocess As R_FrontEnd.R_RadButton
End Class
