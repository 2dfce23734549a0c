<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPR00100LookUp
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
        Dim _CREFERENCE_NO As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CREFERENCE_DATE As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTENANT_NAME As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CUNIT_TYPE As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTRANSACTION_STATUS_DESC As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CWORKING_STATUS_DESC As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Dim _CTRANSACTION_CODE As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn()
        Me.bsLookup = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_ReturnLookUpAndFind1 = New R_FrontEnd.R_ReturnLookUpAndFind()
        Me.btnCancel = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnOk = New R_FrontEnd.R_RadButton(Me.components)
        Me.gv = New R_FrontEnd.R_RadGridView(Me.components)
        Me.cmbeFormType = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsCmbeFormType = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnSearch = New R_FrontEnd.R_RadButton(Me.components)
        CType(Me.bsLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_ReturnLookUpAndFind1.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gv.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbeFormType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsCmbeFormType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bsLookup
        '
        Me.bsLookup.DataSource = GetType(BPR00100ServiceRef.BPR00100DTO)
        '
        'R_ReturnLookUpAndFind1
        '
        Me.R_ReturnLookUpAndFind1.Controls.Add(Me.btnCancel)
        Me.R_ReturnLookUpAndFind1.Controls.Add(Me.btnOk)
        Me.R_ReturnLookUpAndFind1.Location = New System.Drawing.Point(848, 380)
        Me.R_ReturnLookUpAndFind1.Name = "R_ReturnLookUpAndFind1"
        Me.R_ReturnLookUpAndFind1.R_BindingSource = Me.bsLookup
        Me.R_ReturnLookUpAndFind1.Size = New System.Drawing.Size(162, 31)
        Me.R_ReturnLookUpAndFind1.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(84, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorGridSource = Nothing
        Me.btnCancel.R_ConductorSource = Nothing
        Me.btnCancel.R_DescriptionId = Nothing
        Me.btnCancel.R_ResourceId = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(3, 3)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.R_ConductorGridSource = Nothing
        Me.btnOk.R_ConductorSource = Nothing
        Me.btnOk.R_DescriptionId = Nothing
        Me.btnOk.R_ResourceId = Nothing
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        '
        'gv
        '
        Me.gv.EnableFastScrolling = True
        Me.gv.Location = New System.Drawing.Point(12, 48)
        '
        '
        '
        Me.gv.MasterTemplate.AutoGenerateColumns = False
        Me.gv.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        _CREFERENCE_NO.FieldName = "_CREFERENCE_NO"
        _CREFERENCE_NO.HeaderText = "_CREFERENCE_NO"
        _CREFERENCE_NO.IsAutoGenerated = True
        _CREFERENCE_NO.Name = "_CREFERENCE_NO"
        _CREFERENCE_NO.R_ResourceId = "_gvlReferenceNo"
        _CREFERENCE_NO.R_UDT = Nothing
        _CREFERENCE_NO.Width = 164
        _CREFERENCE_DATE.FieldName = "_CREFERENCE_DATE"
        _CREFERENCE_DATE.HeaderText = "_CREFERENCE_DATE"
        _CREFERENCE_DATE.IsAutoGenerated = True
        _CREFERENCE_DATE.Name = "_CREFERENCE_DATE"
        _CREFERENCE_DATE.R_ResourceId = "_gvlReferenceDate"
        _CREFERENCE_DATE.R_UDT = Nothing
        _CREFERENCE_DATE.Width = 164
        _CTENANT_NAME.FieldName = "_CTENANT_NAME"
        _CTENANT_NAME.HeaderText = "_CTENANT_NAME"
        _CTENANT_NAME.IsAutoGenerated = True
        _CTENANT_NAME.Name = "_CTENANT_NAME"
        _CTENANT_NAME.R_ResourceId = "_gvlTenantName"
        _CTENANT_NAME.R_UDT = Nothing
        _CTENANT_NAME.Width = 164
        _CUNIT_TYPE.FieldName = "_CUNIT_TYPE"
        _CUNIT_TYPE.HeaderText = "_CUNIT_TYPE"
        _CUNIT_TYPE.IsAutoGenerated = True
        _CUNIT_TYPE.Name = "_CUNIT_TYPE"
        _CUNIT_TYPE.R_ResourceId = "_gvlUnit"
        _CUNIT_TYPE.R_UDT = Nothing
        _CUNIT_TYPE.Width = 164
        _CTRANSACTION_STATUS_DESC.FieldName = "_CTRANSACTION_STATUS_DESC"
        _CTRANSACTION_STATUS_DESC.HeaderText = "_CTRANSACTION_STATUS_DESC"
        _CTRANSACTION_STATUS_DESC.IsAutoGenerated = True
        _CTRANSACTION_STATUS_DESC.Name = "_CTRANSACTION_STATUS_DESC"
        _CTRANSACTION_STATUS_DESC.R_ResourceId = "_gvlTransactionStatus"
        _CTRANSACTION_STATUS_DESC.R_UDT = Nothing
        _CTRANSACTION_STATUS_DESC.Width = 164
        _CWORKING_STATUS_DESC.FieldName = "_CWORKING_STATUS_DESC"
        _CWORKING_STATUS_DESC.HeaderText = "_CWORKING_STATUS_DESC"
        _CWORKING_STATUS_DESC.IsAutoGenerated = True
        _CWORKING_STATUS_DESC.Name = "_CWORKING_STATUS_DESC"
        _CWORKING_STATUS_DESC.R_ResourceId = "_gvlWorkingStatus"
        _CWORKING_STATUS_DESC.R_UDT = Nothing
        _CWORKING_STATUS_DESC.Width = 161
        _CTRANSACTION_CODE.FieldName = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.HeaderText = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.IsAutoGenerated = True
        _CTRANSACTION_CODE.IsVisible = False
        _CTRANSACTION_CODE.Name = "_CTRANSACTION_CODE"
        _CTRANSACTION_CODE.R_ResourceId = Nothing
        _CTRANSACTION_CODE.R_UDT = Nothing
        _CTRANSACTION_CODE.Width = 32
        Me.gv.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {_CREFERENCE_NO, _CREFERENCE_DATE, _CTENANT_NAME, _CUNIT_TYPE, _CTRANSACTION_STATUS_DESC, _CWORKING_STATUS_DESC, _CTRANSACTION_CODE})
        Me.gv.MasterTemplate.DataSource = Me.bsLookup
        Me.gv.MasterTemplate.EnableAlternatingRowColor = True
        Me.gv.MasterTemplate.EnableFiltering = True
        Me.gv.MasterTemplate.EnableGrouping = False
        Me.gv.MasterTemplate.ShowFilteringRow = False
        Me.gv.MasterTemplate.ShowGroupedColumns = True
        Me.gv.MasterTemplate.ShowHeaderCellButtons = True
        Me.gv.Name = "gv"
        Me.gv.R_ConductorGridSource = Nothing
        Me.gv.R_ConductorSource = Nothing
        Me.gv.R_DataAdded = False
        Me.gv.R_NewRowText = Nothing
        Me.gv.ShowHeaderCellButtons = True
        Me.gv.Size = New System.Drawing.Size(996, 325)
        Me.gv.TabIndex = 2
        Me.gv.Text = "R_RadGridView1"
        '
        'cmbeFormType
        '
        Me.cmbeFormType.DataSource = Me.bsCmbeFormType
        Me.cmbeFormType.DisplayMember = "CNAME"
        Me.cmbeFormType.Location = New System.Drawing.Point(118, 19)
        Me.cmbeFormType.Name = "cmbeFormType"
        Me.cmbeFormType.R_ConductorGridSource = Nothing
        Me.cmbeFormType.R_ConductorSource = Nothing
        Me.cmbeFormType.Size = New System.Drawing.Size(318, 20)
        Me.cmbeFormType.TabIndex = 18
        Me.cmbeFormType.ValueMember = "CCODE"
        '
        'bsCmbeFormType
        '
        Me.bsCmbeFormType.DataSource = GetType(BPR00100Common.ComboBoxDTO)
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(12, 21)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.ApplicationFont
        Me.R_RadLabel5.R_ResourceId = "_eFormType"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 17
        Me.R_RadLabel5.Text = "_eFormType"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(442, 15)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.R_ConductorGridSource = Nothing
        Me.btnSearch.R_ConductorSource = Nothing
        Me.btnSearch.R_DescriptionId = Nothing
        Me.btnSearch.R_ResourceId = "_Search"
        Me.btnSearch.Size = New System.Drawing.Size(110, 24)
        Me.btnSearch.TabIndex = 19
        Me.btnSearch.Text = "_Search"
        '
        'BPR00100LookUp
        '
        Me.ClientSize = New System.Drawing.Size(1022, 423)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.cmbeFormType)
        Me.Controls.Add(Me.R_RadLabel5)
        Me.Controls.Add(Me.R_ReturnLookUpAndFind1)
        Me.Controls.Add(Me.gv)
        Me.Name = "BPR00100LookUp"
        Me.RootElement.ApplyShapeToControl = True
        CType(Me.bsLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_ReturnLookUpAndFind1.ResumeLayout(False)
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbeFormType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsCmbeFormType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bsLookup As System.Windows.Forms.BindingSource
    Friend WithEvents R_ReturnLookUpAndFind1 As R_FrontEnd.R_ReturnLookUpAndFind
    Friend WithEvents btnCancel As R_FrontEnd.R_RadButton
    Friend WithEvents btnOk As R_FrontEnd.R_RadButton
    Friend WithEvents gv As R_FrontEnd.R_RadGridView
    Friend WithEvents cmbeFormType As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnSearch As R_FrontEnd.R_RadButton
    Friend WithEvents bsCmbeFormType As System.Windows.Forms.BindingSource
End Class
