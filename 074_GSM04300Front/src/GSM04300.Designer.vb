Partial Class GSM04300
    Inherits R_FrontEnd.R_FormBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim R_GridViewTextBoxColumn4 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn
        Dim R_GridViewTextBoxColumn5 As R_FrontEnd.R_GridViewTextBoxColumn = New R_FrontEnd.R_GridViewTextBoxColumn
        Me.R_RadGroupBox1 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.gvHeader = New R_FrontEnd.R_RadGridView(Me.components)
        Me.conHeader = New R_FrontEnd.R_Conductor(Me.components)
        Me.btnPopupImport = New R_FrontEnd.R_PopUp(Me.components)
        Me.btnPopupPrint = New R_FrontEnd.R_PopUp(Me.components)
        Me.btnPopupChanges = New R_FrontEnd.R_PopUp(Me.components)
        Me.btnPopupTranslate = New R_FrontEnd.R_PopUp(Me.components)
        Me.pvProductMaster = New R_FrontEnd.R_RadPageView(Me.components)
        Me.pvProductEntry = New Telerik.WinControls.UI.RadPageViewPage
        Me.cbTaxable = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.cmbPrchseUnit = New R_FrontEnd.R_RadDropDownList(Me.components)
        Me.bsComboBox = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnUpldPhoto = New R_FrontEnd.R_RadButton(Me.components)
        Me.txtLastUpdtBy = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreatedBy = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtLastUpdtTime = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreatedTime = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtLastUpdtDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCreatedDate = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel29 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel28 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.cbActive = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.txtUpc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel27 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.R_RadCheckBox3 = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadCheckBox2 = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.R_RadCheckBox1 = New R_FrontEnd.R_RadCheckBox(Me.components)
        Me.btnLookupDefTax2 = New R_FrontEnd.R_LookUp(Me.components)
        Me.btnLookupDefTax1 = New R_FrontEnd.R_LookUp(Me.components)
        Me.tbDefTax2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.tbDefTax1 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel26 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel25 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel24 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel23 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel22 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox9 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadMaskedEditBox8 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadMaskedEditBox7 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadTextBox16 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadMaskedEditBox6 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel21 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadTextBox15 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel20 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox5 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel19 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel18 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtMEYield = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel17 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadTextBox14 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadMaskedEditBox3 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel16 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel15 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel14 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.txtUnit1 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtConversion1 = New R_FrontEnd.R_RadMaskedEditBox
        Me.txtUnit2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtConversion2 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadTextBox11 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtUnit3 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookupSCategory = New R_FrontEnd.R_LookUp(Me.components)
        Me.btnLookupCategory = New R_FrontEnd.R_LookUp(Me.components)
        Me.btnLookupJrnGrp = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtSCatDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCatDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtSCatCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtCatCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtJrnGrpDesc = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtJrnGrpCode = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPrdctNameAlias = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.txtPrdctName = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.btnLookupPrdct = New R_FrontEnd.R_LookUp(Me.components)
        Me.txtPrdctId = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel13 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel12 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel11 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel10 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel9 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel8 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel7 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel6 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel5 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel4 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel3 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel2 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel1 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.pvProductInfo = New Telerik.WinControls.UI.RadPageViewPage
        Me.R_RadGroupBox2 = New R_FrontEnd.R_RadGroupBox(Me.components)
        Me.R_RadLabel66 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel65 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel64 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel63 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel62 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel61 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel60 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel59 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel58 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel57 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel56 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel55 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel54 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel53 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel52 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel51 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel50 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel49 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel48 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel47 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox19 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadMaskedEditBox18 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel46 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel45 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel44 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox17 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel43 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel42 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox16 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel41 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel40 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel39 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel38 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox15 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadMaskedEditBox14 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel37 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox13 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel36 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel35 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox12 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadMaskedEditBox11 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel34 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel33 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadLabel32 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadMaskedEditBox10 = New R_FrontEnd.R_RadMaskedEditBox
        Me.R_RadLabel31 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.R_RadTextBox27 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadTextBox26 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel30 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.btnAdd = New R_FrontEnd.R_Add(Me.components)
        Me.btnEdit = New R_FrontEnd.R_Edit(Me.components)
        Me.btnDelete = New R_FrontEnd.R_Delete(Me.components)
        Me.btnSave = New R_FrontEnd.R_Save(Me.components)
        Me.btnCancel = New R_FrontEnd.R_Cancel(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnCopy = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnDeactivate = New R_FrontEnd.R_RadButton(Me.components)
        Me.btnPopupPRMaster = New R_FrontEnd.R_PopUp(Me.components)
        Me.btnPopupSRMaster = New R_FrontEnd.R_PopUp(Me.components)
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.panelButton = New R_FrontEnd.R_RadPanel
        Me.bsconHeader = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsgvHeader = New System.Windows.Forms.BindingSource(Me.components)
        Me.R_RadTextBox1 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel67 = New R_FrontEnd.R_RadLabel(Me.components)
        Me.R_RadTextBox2 = New R_FrontEnd.R_RadTextBox(Me.components)
        Me.R_RadLabel68 = New R_FrontEnd.R_RadLabel(Me.components)
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox1.SuspendLayout()
        CType(Me.gvHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvHeader.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.conHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPopupImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPopupPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPopupChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPopupTranslate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pvProductMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvProductMaster.SuspendLayout()
        Me.pvProductEntry.SuspendLayout()
        CType(Me.cbTaxable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPrchseUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpldPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastUpdtBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreatedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastUpdtTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreatedTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastUpdtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreatedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadCheckBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadCheckBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadCheckBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupDefTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupDefTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDefTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDefTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMEYield, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConversion1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConversion2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupSCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupJrnGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSCatDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCatDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSCatCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCatCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJrnGrpDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJrnGrpCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrdctNameAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrdctName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLookupPrdct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrdctId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvProductInfo.SuspendLayout()
        CType(Me.R_RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.R_RadGroupBox2.SuspendLayout()
        CType(Me.R_RadLabel66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadMaskedEditBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeactivate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPopupPRMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPopupSRMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelButton.SuspendLayout()
        CType(Me.bsconHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsgvHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadTextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_RadLabel68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'R_RadGroupBox1
        '
        Me.R_RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox1.Controls.Add(Me.gvHeader)
        Me.R_RadGroupBox1.HeaderText = "_ProductMasterList"
        Me.R_RadGroupBox1.Location = New System.Drawing.Point(3, 12)
        Me.R_RadGroupBox1.Name = "R_RadGroupBox1"
        Me.R_RadGroupBox1.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox1.R_ConductorSource = Nothing
        Me.R_RadGroupBox1.R_ResourceId = "_gbPrdctMasterList"
        Me.R_RadGroupBox1.Size = New System.Drawing.Size(514, 512)
        Me.R_RadGroupBox1.TabIndex = 0
        Me.R_RadGroupBox1.Text = "_ProductMasterList"
        '
        'gvHeader
        '
        Me.gvHeader.EnableFastScrolling = True
        Me.gvHeader.Location = New System.Drawing.Point(9, 21)
        '
        'gvHeader
        '
        Me.gvHeader.MasterTemplate.AllowAddNewRow = False
        Me.gvHeader.MasterTemplate.AllowDeleteRow = False
        Me.gvHeader.MasterTemplate.AllowEditRow = False
        Me.gvHeader.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        R_GridViewTextBoxColumn4.FieldName = "cProductId"
        R_GridViewTextBoxColumn4.HeaderText = "cProductId"
        R_GridViewTextBoxColumn4.IsAutoGenerated = True
        R_GridViewTextBoxColumn4.Name = "cProductId"
        R_GridViewTextBoxColumn4.R_ResourceId = "_cgvPrdctId"
        R_GridViewTextBoxColumn4.R_UDT = Nothing
        R_GridViewTextBoxColumn4.Width = 143
        R_GridViewTextBoxColumn5.FieldName = "cProductName"
        R_GridViewTextBoxColumn5.HeaderText = "cProductName"
        R_GridViewTextBoxColumn5.IsAutoGenerated = True
        R_GridViewTextBoxColumn5.Name = "cProductName"
        R_GridViewTextBoxColumn5.R_ResourceId = "_cgvPrdctName"
        R_GridViewTextBoxColumn5.R_UDT = Nothing
        R_GridViewTextBoxColumn5.Width = 331
        Me.gvHeader.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {R_GridViewTextBoxColumn4, R_GridViewTextBoxColumn5})
        Me.gvHeader.MasterTemplate.DataSource = Me.bsgvHeader
        Me.gvHeader.MasterTemplate.EnableAlternatingRowColor = True
        Me.gvHeader.MasterTemplate.EnableFiltering = True
        Me.gvHeader.MasterTemplate.EnableGrouping = False
        Me.gvHeader.MasterTemplate.ShowGroupedColumns = True
        Me.gvHeader.Name = "gvHeader"
        Me.gvHeader.R_ConductorGridSource = Nothing
        Me.gvHeader.R_ConductorSource = Me.conHeader
        Me.gvHeader.R_DataAdded = False
        Me.gvHeader.R_FilteringMode = R_FrontEnd.R_eGridFilter.ColumnList
        Me.gvHeader.R_GridType = R_FrontEnd.R_eGridType.SimpleView
        Me.gvHeader.R_NewRowText = Nothing
        Me.gvHeader.ReadOnly = True
        Me.gvHeader.Size = New System.Drawing.Size(493, 486)
        Me.gvHeader.TabIndex = 0
        Me.gvHeader.Text = "R_RadGridView1"
        '
        'conHeader
        '
        Me.conHeader.R_BindingSource = Me.bsconHeader
        Me.conHeader.R_ConductorParent = Nothing
        Me.conHeader.R_IsHeader = True
        Me.conHeader.R_RadGroupBox = Nothing
        '
        'btnPopupImport
        '
        Me.btnPopupImport.Location = New System.Drawing.Point(9, 12)
        Me.btnPopupImport.Name = "btnPopupImport"
        Me.btnPopupImport.R_ConductorGridSource = Nothing
        Me.btnPopupImport.R_ConductorSource = Nothing
        Me.btnPopupImport.R_DescriptionId = Nothing
        Me.btnPopupImport.R_ResourceId = "_cbtnImport"
        Me.btnPopupImport.R_Title = Nothing
        Me.btnPopupImport.Size = New System.Drawing.Size(110, 24)
        Me.btnPopupImport.TabIndex = 1
        Me.btnPopupImport.Text = "_Import"
        '
        'btnPopupPrint
        '
        Me.btnPopupPrint.Location = New System.Drawing.Point(125, 12)
        Me.btnPopupPrint.Name = "btnPopupPrint"
        Me.btnPopupPrint.R_ConductorGridSource = Nothing
        Me.btnPopupPrint.R_ConductorSource = Nothing
        Me.btnPopupPrint.R_DescriptionId = Nothing
        Me.btnPopupPrint.R_ResourceId = "_cBtnPrint"
        Me.btnPopupPrint.R_Title = Nothing
        Me.btnPopupPrint.Size = New System.Drawing.Size(110, 24)
        Me.btnPopupPrint.TabIndex = 2
        Me.btnPopupPrint.Text = "_Print"
        '
        'btnPopupChanges
        '
        Me.btnPopupChanges.Location = New System.Drawing.Point(241, 12)
        Me.btnPopupChanges.Name = "btnPopupChanges"
        Me.btnPopupChanges.R_ConductorGridSource = Nothing
        Me.btnPopupChanges.R_ConductorSource = Nothing
        Me.btnPopupChanges.R_DescriptionId = Nothing
        Me.btnPopupChanges.R_ResourceId = "_cbtnChanges"
        Me.btnPopupChanges.R_Title = Nothing
        Me.btnPopupChanges.Size = New System.Drawing.Size(110, 24)
        Me.btnPopupChanges.TabIndex = 3
        Me.btnPopupChanges.Text = "_Changes"
        '
        'btnPopupTranslate
        '
        Me.btnPopupTranslate.Location = New System.Drawing.Point(357, 12)
        Me.btnPopupTranslate.Name = "btnPopupTranslate"
        Me.btnPopupTranslate.R_ConductorGridSource = Nothing
        Me.btnPopupTranslate.R_ConductorSource = Nothing
        Me.btnPopupTranslate.R_DescriptionId = Nothing
        Me.btnPopupTranslate.R_ResourceId = "_cBtnTrans"
        Me.btnPopupTranslate.R_Title = Nothing
        Me.btnPopupTranslate.Size = New System.Drawing.Size(110, 24)
        Me.btnPopupTranslate.TabIndex = 4
        Me.btnPopupTranslate.Text = "_Translate"
        '
        'pvProductMaster
        '
        Me.pvProductMaster.Controls.Add(Me.pvProductEntry)
        Me.pvProductMaster.Controls.Add(Me.pvProductInfo)
        Me.pvProductMaster.DefaultPage = Me.pvProductEntry
        Me.pvProductMaster.Location = New System.Drawing.Point(523, 12)
        Me.pvProductMaster.Name = "pvProductMaster"
        Me.pvProductMaster.R_ConductorGridSource = Nothing
        Me.pvProductMaster.R_ConductorSource = Nothing
        Me.pvProductMaster.SelectedPage = Me.pvProductEntry
        Me.pvProductMaster.Size = New System.Drawing.Size(742, 514)
        Me.pvProductMaster.TabIndex = 5
        Me.pvProductMaster.Text = "R_RadPageView1"
        '
        'pvProductEntry
        '
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel68)
        Me.pvProductEntry.Controls.Add(Me.R_RadTextBox2)
        Me.pvProductEntry.Controls.Add(Me.R_RadTextBox1)
        Me.pvProductEntry.Controls.Add(Me.cbTaxable)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel67)
        Me.pvProductEntry.Controls.Add(Me.cmbPrchseUnit)
        Me.pvProductEntry.Controls.Add(Me.btnUpldPhoto)
        Me.pvProductEntry.Controls.Add(Me.txtLastUpdtBy)
        Me.pvProductEntry.Controls.Add(Me.txtCreatedBy)
        Me.pvProductEntry.Controls.Add(Me.txtLastUpdtTime)
        Me.pvProductEntry.Controls.Add(Me.txtCreatedTime)
        Me.pvProductEntry.Controls.Add(Me.txtLastUpdtDate)
        Me.pvProductEntry.Controls.Add(Me.txtCreatedDate)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel29)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel28)
        Me.pvProductEntry.Controls.Add(Me.cbActive)
        Me.pvProductEntry.Controls.Add(Me.txtUpc)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel27)
        Me.pvProductEntry.Controls.Add(Me.PictureBox1)
        Me.pvProductEntry.Controls.Add(Me.R_RadCheckBox3)
        Me.pvProductEntry.Controls.Add(Me.R_RadCheckBox2)
        Me.pvProductEntry.Controls.Add(Me.R_RadCheckBox1)
        Me.pvProductEntry.Controls.Add(Me.btnLookupDefTax2)
        Me.pvProductEntry.Controls.Add(Me.btnLookupDefTax1)
        Me.pvProductEntry.Controls.Add(Me.tbDefTax2)
        Me.pvProductEntry.Controls.Add(Me.tbDefTax1)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel26)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel25)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel24)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel23)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel22)
        Me.pvProductEntry.Controls.Add(Me.R_RadMaskedEditBox9)
        Me.pvProductEntry.Controls.Add(Me.R_RadMaskedEditBox8)
        Me.pvProductEntry.Controls.Add(Me.R_RadMaskedEditBox7)
        Me.pvProductEntry.Controls.Add(Me.R_RadTextBox16)
        Me.pvProductEntry.Controls.Add(Me.R_RadMaskedEditBox6)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel21)
        Me.pvProductEntry.Controls.Add(Me.R_RadTextBox15)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel20)
        Me.pvProductEntry.Controls.Add(Me.R_RadMaskedEditBox5)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel19)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel18)
        Me.pvProductEntry.Controls.Add(Me.txtMEYield)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel17)
        Me.pvProductEntry.Controls.Add(Me.R_RadTextBox14)
        Me.pvProductEntry.Controls.Add(Me.R_RadMaskedEditBox3)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel16)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel15)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel14)
        Me.pvProductEntry.Controls.Add(Me.txtUnit1)
        Me.pvProductEntry.Controls.Add(Me.txtConversion1)
        Me.pvProductEntry.Controls.Add(Me.txtUnit2)
        Me.pvProductEntry.Controls.Add(Me.txtConversion2)
        Me.pvProductEntry.Controls.Add(Me.R_RadTextBox11)
        Me.pvProductEntry.Controls.Add(Me.txtUnit3)
        Me.pvProductEntry.Controls.Add(Me.btnLookupSCategory)
        Me.pvProductEntry.Controls.Add(Me.btnLookupCategory)
        Me.pvProductEntry.Controls.Add(Me.btnLookupJrnGrp)
        Me.pvProductEntry.Controls.Add(Me.txtSCatDesc)
        Me.pvProductEntry.Controls.Add(Me.txtCatDesc)
        Me.pvProductEntry.Controls.Add(Me.txtSCatCode)
        Me.pvProductEntry.Controls.Add(Me.txtCatCode)
        Me.pvProductEntry.Controls.Add(Me.txtJrnGrpDesc)
        Me.pvProductEntry.Controls.Add(Me.txtJrnGrpCode)
        Me.pvProductEntry.Controls.Add(Me.txtPrdctNameAlias)
        Me.pvProductEntry.Controls.Add(Me.txtPrdctName)
        Me.pvProductEntry.Controls.Add(Me.btnLookupPrdct)
        Me.pvProductEntry.Controls.Add(Me.txtPrdctId)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel13)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel12)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel11)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel10)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel9)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel8)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel7)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel6)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel5)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel4)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel3)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel2)
        Me.pvProductEntry.Controls.Add(Me.R_RadLabel1)
        Me.pvProductEntry.ItemSize = New System.Drawing.SizeF(117.0!, 24.0!)
        Me.pvProductEntry.Location = New System.Drawing.Point(10, 33)
        Me.pvProductEntry.Name = "pvProductEntry"
        Me.pvProductEntry.Size = New System.Drawing.Size(721, 470)
        Me.pvProductEntry.Text = "Product Master Entry"
        '
        'cbTaxable
        '
        Me.cbTaxable.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsconHeader, "lTaxFlag", True))
        Me.cbTaxable.Location = New System.Drawing.Point(319, 219)
        Me.cbTaxable.Name = "cbTaxable"
        Me.cbTaxable.R_ConductorGridSource = Nothing
        Me.cbTaxable.R_ConductorSource = Me.conHeader
        Me.cbTaxable.R_EnableADD = True
        Me.cbTaxable.R_EnableEDIT = True
        Me.cbTaxable.R_ResourceId = "_clblTaxable"
        Me.cbTaxable.Size = New System.Drawing.Size(63, 18)
        Me.cbTaxable.TabIndex = 28
        Me.cbTaxable.Text = "_Taxable"
        '
        'cmbPrchseUnit
        '
        Me.cmbPrchseUnit.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.bsconHeader, "iPurchaseUnit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbPrchseUnit.DataSource = Me.bsComboBox
        Me.cmbPrchseUnit.DisplayMember = "cDescription"
        Me.cmbPrchseUnit.Location = New System.Drawing.Point(106, 171)
        Me.cmbPrchseUnit.Name = "cmbPrchseUnit"
        Me.cmbPrchseUnit.R_ConductorGridSource = Nothing
        Me.cmbPrchseUnit.R_ConductorSource = Me.conHeader
        Me.cmbPrchseUnit.R_EnableADD = True
        Me.cmbPrchseUnit.R_EnableEDIT = True
        Me.cmbPrchseUnit.Size = New System.Drawing.Size(131, 20)
        Me.cmbPrchseUnit.TabIndex = 22
        Me.cmbPrchseUnit.ValueMember = "iCode"
        Me.bsComboBox.DataSource = GetType(GSM04300Common.GSM04300ComboBoxDTO)
        '
        'btnUpldPhoto
        '
        Me.btnUpldPhoto.Location = New System.Drawing.Point(319, 439)
        Me.btnUpldPhoto.Name = "btnUpldPhoto"
        Me.btnUpldPhoto.R_ConductorGridSource = Nothing
        Me.btnUpldPhoto.R_ConductorSource = Me.conHeader
        Me.btnUpldPhoto.R_DescriptionId = Nothing
        Me.btnUpldPhoto.R_EnableADD = True
        Me.btnUpldPhoto.R_EnableEDIT = True
        Me.btnUpldPhoto.R_ResourceId = "_cbtnUpldPhoto"
        Me.btnUpldPhoto.Size = New System.Drawing.Size(110, 24)
        Me.btnUpldPhoto.TabIndex = 44
        Me.btnUpldPhoto.Text = "_UploadPhoto"
        '
        'txtLastUpdtBy
        '
        Me.txtLastUpdtBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cUpdateBy", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtLastUpdtBy.Enabled = False
        Me.txtLastUpdtBy.Location = New System.Drawing.Point(591, 400)
        Me.txtLastUpdtBy.Name = "txtLastUpdtBy"
        Me.txtLastUpdtBy.R_ConductorGridSource = Nothing
        Me.txtLastUpdtBy.R_ConductorSource = Me.conHeader
        Me.txtLastUpdtBy.R_UDT = Nothing
        Me.txtLastUpdtBy.Size = New System.Drawing.Size(100, 20)
        Me.txtLastUpdtBy.TabIndex = 43
        '
        'txtCreatedBy
        '
        Me.txtCreatedBy.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cCreateBy", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCreatedBy.Enabled = False
        Me.txtCreatedBy.Location = New System.Drawing.Point(591, 374)
        Me.txtCreatedBy.Name = "txtCreatedBy"
        Me.txtCreatedBy.R_ConductorGridSource = Nothing
        Me.txtCreatedBy.R_ConductorSource = Me.conHeader
        Me.txtCreatedBy.R_UDT = Nothing
        Me.txtCreatedBy.Size = New System.Drawing.Size(100, 20)
        Me.txtCreatedBy.TabIndex = 40
        '
        'txtLastUpdtTime
        '
        Me.txtLastUpdtTime.Enabled = False
        Me.txtLastUpdtTime.Location = New System.Drawing.Point(526, 400)
        Me.txtLastUpdtTime.Name = "txtLastUpdtTime"
        Me.txtLastUpdtTime.R_ConductorGridSource = Nothing
        Me.txtLastUpdtTime.R_ConductorSource = Me.conHeader
        Me.txtLastUpdtTime.R_UDT = Nothing
        Me.txtLastUpdtTime.Size = New System.Drawing.Size(64, 20)
        Me.txtLastUpdtTime.TabIndex = 42
        '
        'txtCreatedTime
        '
        Me.txtCreatedTime.Enabled = False
        Me.txtCreatedTime.Location = New System.Drawing.Point(526, 374)
        Me.txtCreatedTime.Name = "txtCreatedTime"
        Me.txtCreatedTime.R_ConductorGridSource = Nothing
        Me.txtCreatedTime.R_ConductorSource = Me.conHeader
        Me.txtCreatedTime.R_UDT = Nothing
        Me.txtCreatedTime.Size = New System.Drawing.Size(64, 20)
        Me.txtCreatedTime.TabIndex = 39
        '
        'txtLastUpdtDate
        '
        Me.txtLastUpdtDate.Enabled = False
        Me.txtLastUpdtDate.Location = New System.Drawing.Point(425, 400)
        Me.txtLastUpdtDate.Name = "txtLastUpdtDate"
        Me.txtLastUpdtDate.R_ConductorGridSource = Nothing
        Me.txtLastUpdtDate.R_ConductorSource = Me.conHeader
        Me.txtLastUpdtDate.R_UDT = Nothing
        Me.txtLastUpdtDate.Size = New System.Drawing.Size(100, 20)
        Me.txtLastUpdtDate.TabIndex = 41
        '
        'txtCreatedDate
        '
        Me.txtCreatedDate.Enabled = False
        Me.txtCreatedDate.Location = New System.Drawing.Point(425, 374)
        Me.txtCreatedDate.Name = "txtCreatedDate"
        Me.txtCreatedDate.R_ConductorGridSource = Nothing
        Me.txtCreatedDate.R_ConductorSource = Me.conHeader
        Me.txtCreatedDate.R_UDT = Nothing
        Me.txtCreatedDate.Size = New System.Drawing.Size(100, 20)
        Me.txtCreatedDate.TabIndex = 38
        '
        'R_RadLabel29
        '
        Me.R_RadLabel29.AutoSize = False
        Me.R_RadLabel29.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel29.Location = New System.Drawing.Point(319, 401)
        Me.R_RadLabel29.Name = "R_RadLabel29"
        Me.R_RadLabel29.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel29.R_ResourceId = "_clblLastUpdtd"
        Me.R_RadLabel29.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel29.TabIndex = 74
        Me.R_RadLabel29.Text = "_LastUpdated"
        '
        'R_RadLabel28
        '
        Me.R_RadLabel28.AutoSize = False
        Me.R_RadLabel28.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel28.Location = New System.Drawing.Point(319, 375)
        Me.R_RadLabel28.Name = "R_RadLabel28"
        Me.R_RadLabel28.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel28.R_ResourceId = "_clblCreated"
        Me.R_RadLabel28.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel28.TabIndex = 73
        Me.R_RadLabel28.Text = "_Created"
        '
        'cbActive
        '
        Me.cbActive.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsconHeader, "lActiveFlag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbActive.Enabled = False
        Me.cbActive.Location = New System.Drawing.Point(525, 267)
        Me.cbActive.Name = "cbActive"
        Me.cbActive.R_ConductorGridSource = Nothing
        Me.cbActive.R_ConductorSource = Me.conHeader
        Me.cbActive.R_ResourceId = "_cbActive"
        Me.cbActive.Size = New System.Drawing.Size(55, 18)
        Me.cbActive.TabIndex = 41
        Me.cbActive.Text = "_Active"
        '
        'txtUpc
        '
        Me.txtUpc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cUpc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtUpc.Enabled = False
        Me.txtUpc.Location = New System.Drawing.Point(425, 302)
        Me.txtUpc.Name = "txtUpc"
        Me.txtUpc.R_ConductorGridSource = Nothing
        Me.txtUpc.R_ConductorSource = Me.conHeader
        Me.txtUpc.R_EnableADD = True
        Me.txtUpc.R_EnableEDIT = True
        Me.txtUpc.R_UDT = Nothing
        Me.txtUpc.Size = New System.Drawing.Size(235, 20)
        Me.txtUpc.TabIndex = 40
        '
        'R_RadLabel27
        '
        Me.R_RadLabel27.AutoSize = False
        Me.R_RadLabel27.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel27.Location = New System.Drawing.Point(319, 303)
        Me.R_RadLabel27.Name = "R_RadLabel27"
        Me.R_RadLabel27.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel27.R_ResourceId = "_clblUpc"
        Me.R_RadLabel27.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel27.TabIndex = 71
        Me.R_RadLabel27.Text = "_UPC"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(65, 292)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(241, 171)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 47
        Me.PictureBox1.TabStop = False
        '
        'R_RadCheckBox3
        '
        Me.R_RadCheckBox3.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsconHeader, "lBuyFlag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadCheckBox3.Location = New System.Drawing.Point(471, 267)
        Me.R_RadCheckBox3.Name = "R_RadCheckBox3"
        Me.R_RadCheckBox3.R_ConductorGridSource = Nothing
        Me.R_RadCheckBox3.R_ConductorSource = Me.conHeader
        Me.R_RadCheckBox3.R_EnableADD = True
        Me.R_RadCheckBox3.R_EnableEDIT = True
        Me.R_RadCheckBox3.R_ResourceId = "_cbBuy"
        Me.R_RadCheckBox3.Size = New System.Drawing.Size(43, 18)
        Me.R_RadCheckBox3.TabIndex = 37
        Me.R_RadCheckBox3.Text = "_Buy"
        '
        'R_RadCheckBox2
        '
        Me.R_RadCheckBox2.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsconHeader, "lOutFlag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadCheckBox2.Location = New System.Drawing.Point(393, 267)
        Me.R_RadCheckBox2.Name = "R_RadCheckBox2"
        Me.R_RadCheckBox2.R_ConductorGridSource = Nothing
        Me.R_RadCheckBox2.R_ConductorSource = Me.conHeader
        Me.R_RadCheckBox2.R_EnableADD = True
        Me.R_RadCheckBox2.R_EnableEDIT = True
        Me.R_RadCheckBox2.R_ResourceId = "_cbOut"
        Me.R_RadCheckBox2.Size = New System.Drawing.Size(44, 18)
        Me.R_RadCheckBox2.TabIndex = 36
        Me.R_RadCheckBox2.Text = "_Out"
        '
        'R_RadCheckBox1
        '
        Me.R_RadCheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("IsChecked", Me.bsconHeader, "lInFlag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadCheckBox1.Location = New System.Drawing.Point(319, 267)
        Me.R_RadCheckBox1.Name = "R_RadCheckBox1"
        Me.R_RadCheckBox1.R_ConductorGridSource = Nothing
        Me.R_RadCheckBox1.R_ConductorSource = Me.conHeader
        Me.R_RadCheckBox1.R_EnableADD = True
        Me.R_RadCheckBox1.R_EnableEDIT = True
        Me.R_RadCheckBox1.R_ResourceId = "_cbIn"
        Me.R_RadCheckBox1.Size = New System.Drawing.Size(34, 18)
        Me.R_RadCheckBox1.TabIndex = 35
        Me.R_RadCheckBox1.Text = "_In"
        '
        'btnLookupDefTax2
        '
        Me.btnLookupDefTax2.Location = New System.Drawing.Point(620, 242)
        Me.btnLookupDefTax2.Name = "btnLookupDefTax2"
        Me.btnLookupDefTax2.R_ConductorGridSource = Nothing
        Me.btnLookupDefTax2.R_ConductorSource = Me.conHeader
        Me.btnLookupDefTax2.R_DescriptionId = Nothing
        Me.btnLookupDefTax2.R_EnableADD = True
        Me.btnLookupDefTax2.R_EnableEDIT = True
        Me.btnLookupDefTax2.R_Field_Description = ""
        Me.btnLookupDefTax2.R_Field_Value = ""
        Me.btnLookupDefTax2.R_ResourceId = Nothing
        Me.btnLookupDefTax2.R_TextBox_Description = Nothing
        Me.btnLookupDefTax2.R_TextBox_Value = Nothing
        Me.btnLookupDefTax2.R_Title = Nothing
        Me.btnLookupDefTax2.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupDefTax2.TabIndex = 32
        Me.btnLookupDefTax2.Text = "..."
        '
        'btnLookupDefTax1
        '
        Me.btnLookupDefTax1.Location = New System.Drawing.Point(620, 218)
        Me.btnLookupDefTax1.Name = "btnLookupDefTax1"
        Me.btnLookupDefTax1.R_ConductorGridSource = Nothing
        Me.btnLookupDefTax1.R_ConductorSource = Me.conHeader
        Me.btnLookupDefTax1.R_DescriptionId = Nothing
        Me.btnLookupDefTax1.R_EnableADD = True
        Me.btnLookupDefTax1.R_EnableEDIT = True
        Me.btnLookupDefTax1.R_Field_Description = ""
        Me.btnLookupDefTax1.R_Field_Value = ""
        Me.btnLookupDefTax1.R_ResourceId = Nothing
        Me.btnLookupDefTax1.R_TextBox_Description = Nothing
        Me.btnLookupDefTax1.R_TextBox_Value = Nothing
        Me.btnLookupDefTax1.R_Title = Nothing
        Me.btnLookupDefTax1.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupDefTax1.TabIndex = 30
        Me.btnLookupDefTax1.Text = "..."
        '
        'tbDefTax2
        '
        Me.tbDefTax2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cTaxCode2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbDefTax2.Location = New System.Drawing.Point(525, 242)
        Me.tbDefTax2.Name = "tbDefTax2"
        Me.tbDefTax2.R_ConductorGridSource = Nothing
        Me.tbDefTax2.R_ConductorSource = Me.conHeader
        Me.tbDefTax2.R_EnableADD = True
        Me.tbDefTax2.R_EnableEDIT = True
        Me.tbDefTax2.R_UDT = Nothing
        Me.tbDefTax2.Size = New System.Drawing.Size(93, 20)
        Me.tbDefTax2.TabIndex = 31
        '
        'tbDefTax1
        '
        Me.tbDefTax1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cTaxCode1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.tbDefTax1.Location = New System.Drawing.Point(525, 218)
        Me.tbDefTax1.Name = "tbDefTax1"
        Me.tbDefTax1.R_ConductorGridSource = Nothing
        Me.tbDefTax1.R_ConductorSource = Me.conHeader
        Me.tbDefTax1.R_EnableADD = True
        Me.tbDefTax1.R_EnableEDIT = True
        Me.tbDefTax1.R_UDT = Nothing
        Me.tbDefTax1.Size = New System.Drawing.Size(93, 20)
        Me.tbDefTax1.TabIndex = 29
        '
        'R_RadLabel26
        '
        Me.R_RadLabel26.AutoSize = False
        Me.R_RadLabel26.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel26.Location = New System.Drawing.Point(431, 243)
        Me.R_RadLabel26.Name = "R_RadLabel26"
        Me.R_RadLabel26.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel26.R_ResourceId = "_clblDefTax2"
        Me.R_RadLabel26.Size = New System.Drawing.Size(83, 20)
        Me.R_RadLabel26.TabIndex = 67
        Me.R_RadLabel26.Text = "_DefaultTax2"
        '
        'R_RadLabel25
        '
        Me.R_RadLabel25.AutoSize = False
        Me.R_RadLabel25.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel25.Location = New System.Drawing.Point(431, 219)
        Me.R_RadLabel25.Name = "R_RadLabel25"
        Me.R_RadLabel25.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel25.R_ResourceId = "_clblDefTax1"
        Me.R_RadLabel25.Size = New System.Drawing.Size(83, 20)
        Me.R_RadLabel25.TabIndex = 64
        Me.R_RadLabel25.Text = "_DefaultTax1"
        '
        'R_RadLabel24
        '
        Me.R_RadLabel24.AutoSize = False
        Me.R_RadLabel24.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel24.Location = New System.Drawing.Point(220, 266)
        Me.R_RadLabel24.Name = "R_RadLabel24"
        Me.R_RadLabel24.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel24.R_ResourceId = Nothing
        Me.R_RadLabel24.Size = New System.Drawing.Size(57, 20)
        Me.R_RadLabel24.TabIndex = 69
        Me.R_RadLabel24.Text = "_KG"
        '
        'R_RadLabel23
        '
        Me.R_RadLabel23.AutoSize = False
        Me.R_RadLabel23.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel23.Location = New System.Drawing.Point(220, 242)
        Me.R_RadLabel23.Name = "R_RadLabel23"
        Me.R_RadLabel23.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel23.R_ResourceId = Nothing
        Me.R_RadLabel23.Size = New System.Drawing.Size(57, 20)
        Me.R_RadLabel23.TabIndex = 66
        Me.R_RadLabel23.Text = "_KG"
        '
        'R_RadLabel22
        '
        Me.R_RadLabel22.AutoSize = False
        Me.R_RadLabel22.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel22.Location = New System.Drawing.Point(220, 218)
        Me.R_RadLabel22.Name = "R_RadLabel22"
        Me.R_RadLabel22.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel22.R_ResourceId = Nothing
        Me.R_RadLabel22.Size = New System.Drawing.Size(57, 20)
        Me.R_RadLabel22.TabIndex = 63
        Me.R_RadLabel22.Text = "_KG"
        '
        'R_RadMaskedEditBox9
        '
        Me.R_RadMaskedEditBox9.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nQtyMaximum", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadMaskedEditBox9.Location = New System.Drawing.Point(106, 266)
        Me.R_RadMaskedEditBox9.Name = "R_RadMaskedEditBox9"
        Me.R_RadMaskedEditBox9.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox9.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox9.R_EnableADD = True
        Me.R_RadMaskedEditBox9.R_EnableEDIT = True
        Me.R_RadMaskedEditBox9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R_RadMaskedEditBox9.Size = New System.Drawing.Size(111, 20)
        Me.R_RadMaskedEditBox9.TabIndex = 34
        Me.R_RadMaskedEditBox9.TabStop = False
        '
        'R_RadMaskedEditBox8
        '
        Me.R_RadMaskedEditBox8.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nQtyReorder", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadMaskedEditBox8.Location = New System.Drawing.Point(106, 242)
        Me.R_RadMaskedEditBox8.Name = "R_RadMaskedEditBox8"
        Me.R_RadMaskedEditBox8.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox8.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox8.R_EnableADD = True
        Me.R_RadMaskedEditBox8.R_EnableEDIT = True
        Me.R_RadMaskedEditBox8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R_RadMaskedEditBox8.Size = New System.Drawing.Size(111, 20)
        Me.R_RadMaskedEditBox8.TabIndex = 33
        Me.R_RadMaskedEditBox8.TabStop = False
        '
        'R_RadMaskedEditBox7
        '
        Me.R_RadMaskedEditBox7.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nQtyMinimum", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadMaskedEditBox7.Location = New System.Drawing.Point(106, 218)
        Me.R_RadMaskedEditBox7.Name = "R_RadMaskedEditBox7"
        Me.R_RadMaskedEditBox7.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox7.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox7.R_EnableADD = True
        Me.R_RadMaskedEditBox7.R_EnableEDIT = True
        Me.R_RadMaskedEditBox7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R_RadMaskedEditBox7.Size = New System.Drawing.Size(111, 20)
        Me.R_RadMaskedEditBox7.TabIndex = 27
        Me.R_RadMaskedEditBox7.TabStop = False
        '
        'R_RadTextBox16
        '
        Me.R_RadTextBox16.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cUnitRecipe", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox16.Location = New System.Drawing.Point(525, 194)
        Me.R_RadTextBox16.Name = "R_RadTextBox16"
        Me.R_RadTextBox16.R_ConductorGridSource = Nothing
        Me.R_RadTextBox16.R_ConductorSource = Me.conHeader
        Me.R_RadTextBox16.R_EnableADD = True
        Me.R_RadTextBox16.R_EnableEDIT = True
        Me.R_RadTextBox16.R_UDT = Nothing
        Me.R_RadTextBox16.Size = New System.Drawing.Size(93, 20)
        Me.R_RadTextBox16.TabIndex = 26
        '
        'R_RadMaskedEditBox6
        '
        Me.R_RadMaskedEditBox6.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nConvFactRecipe", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadMaskedEditBox6.Location = New System.Drawing.Point(431, 194)
        Me.R_RadMaskedEditBox6.Name = "R_RadMaskedEditBox6"
        Me.R_RadMaskedEditBox6.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox6.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox6.R_EnableADD = True
        Me.R_RadMaskedEditBox6.R_EnableEDIT = True
        Me.R_RadMaskedEditBox6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R_RadMaskedEditBox6.Size = New System.Drawing.Size(93, 20)
        Me.R_RadMaskedEditBox6.TabIndex = 25
        Me.R_RadMaskedEditBox6.TabStop = False
        '
        'R_RadLabel21
        '
        Me.R_RadLabel21.AutoSize = False
        Me.R_RadLabel21.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel21.Location = New System.Drawing.Point(414, 195)
        Me.R_RadLabel21.Name = "R_RadLabel21"
        Me.R_RadLabel21.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel21.R_ResourceId = Nothing
        Me.R_RadLabel21.Size = New System.Drawing.Size(14, 18)
        Me.R_RadLabel21.TabIndex = 61
        Me.R_RadLabel21.Text = "="
        '
        'R_RadTextBox15
        '
        Me.R_RadTextBox15.Enabled = False
        Me.R_RadTextBox15.Location = New System.Drawing.Point(319, 194)
        Me.R_RadTextBox15.Name = "R_RadTextBox15"
        Me.R_RadTextBox15.R_ConductorGridSource = Nothing
        Me.R_RadTextBox15.R_ConductorSource = Me.conHeader
        Me.R_RadTextBox15.R_UDT = Nothing
        Me.R_RadTextBox15.Size = New System.Drawing.Size(93, 20)
        Me.R_RadTextBox15.TabIndex = 24
        '
        'R_RadLabel20
        '
        Me.R_RadLabel20.AutoSize = False
        Me.R_RadLabel20.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel20.Location = New System.Drawing.Point(203, 194)
        Me.R_RadLabel20.Name = "R_RadLabel20"
        Me.R_RadLabel20.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel20.R_ResourceId = "clblDay"
        Me.R_RadLabel20.Size = New System.Drawing.Size(93, 20)
        Me.R_RadLabel20.TabIndex = 60
        Me.R_RadLabel20.Text = "_Day(s)"
        '
        'R_RadMaskedEditBox5
        '
        Me.R_RadMaskedEditBox5.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "iLeadTime", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadMaskedEditBox5.Location = New System.Drawing.Point(106, 194)
        Me.R_RadMaskedEditBox5.Name = "R_RadMaskedEditBox5"
        Me.R_RadMaskedEditBox5.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox5.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox5.R_EnableADD = True
        Me.R_RadMaskedEditBox5.R_EnableEDIT = True
        Me.R_RadMaskedEditBox5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R_RadMaskedEditBox5.Size = New System.Drawing.Size(93, 20)
        Me.R_RadMaskedEditBox5.TabIndex = 23
        Me.R_RadMaskedEditBox5.TabStop = False
        '
        'R_RadLabel19
        '
        Me.R_RadLabel19.AutoSize = False
        Me.R_RadLabel19.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel19.Location = New System.Drawing.Point(319, 170)
        Me.R_RadLabel19.Name = "R_RadLabel19"
        Me.R_RadLabel19.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel19.R_ResourceId = "_clblRecUnit"
        Me.R_RadLabel19.Size = New System.Drawing.Size(93, 20)
        Me.R_RadLabel19.TabIndex = 58
        Me.R_RadLabel19.Text = "_RecipeUnit"
        '
        'R_RadLabel18
        '
        Me.R_RadLabel18.AutoSize = False
        Me.R_RadLabel18.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel18.Location = New System.Drawing.Point(620, 147)
        Me.R_RadLabel18.Name = "R_RadLabel18"
        Me.R_RadLabel18.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel18.R_ResourceId = Nothing
        Me.R_RadLabel18.Size = New System.Drawing.Size(16, 18)
        Me.R_RadLabel18.TabIndex = 56
        Me.R_RadLabel18.Text = "%"
        '
        'txtMEYield
        '
        Me.txtMEYield.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nYieldPCT", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtMEYield.Location = New System.Drawing.Point(525, 146)
        Me.txtMEYield.Mask = " "
        Me.txtMEYield.Name = "txtMEYield"
        Me.txtMEYield.R_ConductorGridSource = Nothing
        Me.txtMEYield.R_ConductorSource = Me.conHeader
        Me.txtMEYield.R_EnableADD = True
        Me.txtMEYield.R_EnableEDIT = True
        Me.txtMEYield.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtMEYield.Size = New System.Drawing.Size(93, 20)
        Me.txtMEYield.TabIndex = 21
        Me.txtMEYield.TabStop = False
        '
        'R_RadLabel17
        '
        Me.R_RadLabel17.AutoSize = False
        Me.R_RadLabel17.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel17.Location = New System.Drawing.Point(431, 146)
        Me.R_RadLabel17.Name = "R_RadLabel17"
        Me.R_RadLabel17.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel17.R_ResourceId = "_cllbYield"
        Me.R_RadLabel17.Size = New System.Drawing.Size(93, 20)
        Me.R_RadLabel17.TabIndex = 55
        Me.R_RadLabel17.Text = "_Yield"
        '
        'R_RadTextBox14
        '
        Me.R_RadTextBox14.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cUnitStake", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadTextBox14.Location = New System.Drawing.Point(319, 146)
        Me.R_RadTextBox14.Name = "R_RadTextBox14"
        Me.R_RadTextBox14.R_ConductorGridSource = Nothing
        Me.R_RadTextBox14.R_ConductorSource = Me.conHeader
        Me.R_RadTextBox14.R_EnableADD = True
        Me.R_RadTextBox14.R_EnableEDIT = True
        Me.R_RadTextBox14.R_UDT = Nothing
        Me.R_RadTextBox14.Size = New System.Drawing.Size(93, 20)
        Me.R_RadTextBox14.TabIndex = 20
        '
        'R_RadMaskedEditBox3
        '
        Me.R_RadMaskedEditBox3.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nConvFactStake", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadMaskedEditBox3.Location = New System.Drawing.Point(225, 146)
        Me.R_RadMaskedEditBox3.Name = "R_RadMaskedEditBox3"
        Me.R_RadMaskedEditBox3.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox3.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox3.R_EnableADD = True
        Me.R_RadMaskedEditBox3.R_EnableEDIT = True
        Me.R_RadMaskedEditBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R_RadMaskedEditBox3.Size = New System.Drawing.Size(93, 20)
        Me.R_RadMaskedEditBox3.TabIndex = 19
        Me.R_RadMaskedEditBox3.TabStop = False
        '
        'R_RadLabel16
        '
        Me.R_RadLabel16.AutoSize = False
        Me.R_RadLabel16.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel16.Location = New System.Drawing.Point(205, 147)
        Me.R_RadLabel16.Name = "R_RadLabel16"
        Me.R_RadLabel16.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel16.R_ResourceId = Nothing
        Me.R_RadLabel16.Size = New System.Drawing.Size(14, 18)
        Me.R_RadLabel16.TabIndex = 54
        Me.R_RadLabel16.Text = "="
        '
        'R_RadLabel15
        '
        Me.R_RadLabel15.AutoSize = False
        Me.R_RadLabel15.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel15.Location = New System.Drawing.Point(414, 123)
        Me.R_RadLabel15.Name = "R_RadLabel15"
        Me.R_RadLabel15.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel15.R_ResourceId = Nothing
        Me.R_RadLabel15.Size = New System.Drawing.Size(14, 18)
        Me.R_RadLabel15.TabIndex = 52
        Me.R_RadLabel15.Text = "="
        '
        'R_RadLabel14
        '
        Me.R_RadLabel14.AutoSize = False
        Me.R_RadLabel14.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel14.Location = New System.Drawing.Point(205, 123)
        Me.R_RadLabel14.Name = "R_RadLabel14"
        Me.R_RadLabel14.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel14.R_ResourceId = Nothing
        Me.R_RadLabel14.Size = New System.Drawing.Size(14, 18)
        Me.R_RadLabel14.TabIndex = 51
        Me.R_RadLabel14.Text = "="
        '
        'txtUnit1
        '
        Me.txtUnit1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cUnit1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtUnit1.Location = New System.Drawing.Point(525, 122)
        Me.txtUnit1.Name = "txtUnit1"
        Me.txtUnit1.R_ConductorGridSource = Nothing
        Me.txtUnit1.R_ConductorSource = Me.conHeader
        Me.txtUnit1.R_EnableADD = True
        Me.txtUnit1.R_EnableEDIT = True
        Me.txtUnit1.R_UDT = Nothing
        Me.txtUnit1.Size = New System.Drawing.Size(93, 20)
        Me.txtUnit1.TabIndex = 13
        '
        'txtConversion1
        '
        Me.txtConversion1.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nConvFact1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtConversion1.Location = New System.Drawing.Point(431, 122)
        Me.txtConversion1.Name = "txtConversion1"
        Me.txtConversion1.R_ConductorGridSource = Nothing
        Me.txtConversion1.R_ConductorSource = Me.conHeader
        Me.txtConversion1.R_EnableADD = True
        Me.txtConversion1.R_EnableEDIT = True
        Me.txtConversion1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtConversion1.Size = New System.Drawing.Size(93, 20)
        Me.txtConversion1.TabIndex = 14
        Me.txtConversion1.TabStop = False
        '
        'txtUnit2
        '
        Me.txtUnit2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cUnit2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtUnit2.Enabled = False
        Me.txtUnit2.Location = New System.Drawing.Point(319, 122)
        Me.txtUnit2.Name = "txtUnit2"
        Me.txtUnit2.R_ConductorGridSource = Nothing
        Me.txtUnit2.R_ConductorSource = Me.conHeader
        Me.txtUnit2.R_EnableADD = True
        Me.txtUnit2.R_EnableEDIT = True
        Me.txtUnit2.R_UDT = Nothing
        Me.txtUnit2.Size = New System.Drawing.Size(93, 20)
        Me.txtUnit2.TabIndex = 15
        '
        'txtConversion2
        '
        Me.txtConversion2.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nConvFact2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtConversion2.Enabled = False
        Me.txtConversion2.Location = New System.Drawing.Point(225, 122)
        Me.txtConversion2.Name = "txtConversion2"
        Me.txtConversion2.R_ConductorGridSource = Nothing
        Me.txtConversion2.R_ConductorSource = Me.conHeader
        Me.txtConversion2.R_EnableADD = True
        Me.txtConversion2.R_EnableEDIT = True
        Me.txtConversion2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtConversion2.Size = New System.Drawing.Size(93, 20)
        Me.txtConversion2.TabIndex = 16
        Me.txtConversion2.TabStop = False
        '
        'R_RadTextBox11
        '
        Me.R_RadTextBox11.Enabled = False
        Me.R_RadTextBox11.Location = New System.Drawing.Point(106, 146)
        Me.R_RadTextBox11.Name = "R_RadTextBox11"
        Me.R_RadTextBox11.R_ConductorGridSource = Nothing
        Me.R_RadTextBox11.R_ConductorSource = Me.conHeader
        Me.R_RadTextBox11.R_UDT = Nothing
        Me.R_RadTextBox11.Size = New System.Drawing.Size(93, 20)
        Me.R_RadTextBox11.TabIndex = 18
        '
        'txtUnit3
        '
        Me.txtUnit3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cUnit3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtUnit3.Enabled = False
        Me.txtUnit3.Location = New System.Drawing.Point(106, 122)
        Me.txtUnit3.Name = "txtUnit3"
        Me.txtUnit3.R_ConductorGridSource = Nothing
        Me.txtUnit3.R_ConductorSource = Me.conHeader
        Me.txtUnit3.R_EnableADD = True
        Me.txtUnit3.R_EnableEDIT = True
        Me.txtUnit3.R_UDT = Nothing
        Me.txtUnit3.Size = New System.Drawing.Size(93, 20)
        Me.txtUnit3.TabIndex = 17
        '
        'btnLookupSCategory
        '
        Me.btnLookupSCategory.Location = New System.Drawing.Point(207, 98)
        Me.btnLookupSCategory.Name = "btnLookupSCategory"
        Me.btnLookupSCategory.R_ConductorGridSource = Nothing
        Me.btnLookupSCategory.R_ConductorSource = Me.conHeader
        Me.btnLookupSCategory.R_DescriptionId = Nothing
        Me.btnLookupSCategory.R_EnableADD = True
        Me.btnLookupSCategory.R_EnableEDIT = True
        Me.btnLookupSCategory.R_Field_Description = ""
        Me.btnLookupSCategory.R_Field_Value = ""
        Me.btnLookupSCategory.R_ResourceId = Nothing
        Me.btnLookupSCategory.R_TextBox_Description = Nothing
        Me.btnLookupSCategory.R_TextBox_Value = Nothing
        Me.btnLookupSCategory.R_Title = Nothing
        Me.btnLookupSCategory.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupSCategory.TabIndex = 11
        Me.btnLookupSCategory.Text = "..."
        '
        'btnLookupCategory
        '
        Me.btnLookupCategory.Location = New System.Drawing.Point(207, 74)
        Me.btnLookupCategory.Name = "btnLookupCategory"
        Me.btnLookupCategory.R_ConductorGridSource = Nothing
        Me.btnLookupCategory.R_ConductorSource = Me.conHeader
        Me.btnLookupCategory.R_DescriptionId = Nothing
        Me.btnLookupCategory.R_EnableADD = True
        Me.btnLookupCategory.R_EnableEDIT = True
        Me.btnLookupCategory.R_Field_Description = ""
        Me.btnLookupCategory.R_Field_Value = ""
        Me.btnLookupCategory.R_ResourceId = Nothing
        Me.btnLookupCategory.R_TextBox_Description = Nothing
        Me.btnLookupCategory.R_TextBox_Value = Nothing
        Me.btnLookupCategory.R_Title = Nothing
        Me.btnLookupCategory.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupCategory.TabIndex = 8
        Me.btnLookupCategory.Text = "..."
        '
        'btnLookupJrnGrp
        '
        Me.btnLookupJrnGrp.Location = New System.Drawing.Point(207, 50)
        Me.btnLookupJrnGrp.Name = "btnLookupJrnGrp"
        Me.btnLookupJrnGrp.R_ConductorGridSource = Nothing
        Me.btnLookupJrnGrp.R_ConductorSource = Me.conHeader
        Me.btnLookupJrnGrp.R_DescriptionId = Nothing
        Me.btnLookupJrnGrp.R_EnableADD = True
        Me.btnLookupJrnGrp.R_EnableEDIT = True
        Me.btnLookupJrnGrp.R_Field_Description = ""
        Me.btnLookupJrnGrp.R_Field_Value = ""
        Me.btnLookupJrnGrp.R_ResourceId = Nothing
        Me.btnLookupJrnGrp.R_TextBox_Description = Nothing
        Me.btnLookupJrnGrp.R_TextBox_Value = Nothing
        Me.btnLookupJrnGrp.R_Title = Nothing
        Me.btnLookupJrnGrp.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupJrnGrp.TabIndex = 5
        Me.btnLookupJrnGrp.Text = "..."
        '
        'txtSCatDesc
        '
        Me.txtSCatDesc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cSCategoryDesc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSCatDesc.Enabled = False
        Me.txtSCatDesc.Location = New System.Drawing.Point(238, 98)
        Me.txtSCatDesc.Name = "txtSCatDesc"
        Me.txtSCatDesc.R_ConductorGridSource = Nothing
        Me.txtSCatDesc.R_ConductorSource = Me.conHeader
        Me.txtSCatDesc.R_UDT = Nothing
        Me.txtSCatDesc.Size = New System.Drawing.Size(380, 20)
        Me.txtSCatDesc.TabIndex = 12
        '
        'txtCatDesc
        '
        Me.txtCatDesc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cCategoryDesc", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCatDesc.Enabled = False
        Me.txtCatDesc.Location = New System.Drawing.Point(238, 74)
        Me.txtCatDesc.Name = "txtCatDesc"
        Me.txtCatDesc.R_ConductorGridSource = Nothing
        Me.txtCatDesc.R_ConductorSource = Me.conHeader
        Me.txtCatDesc.R_UDT = Nothing
        Me.txtCatDesc.Size = New System.Drawing.Size(380, 20)
        Me.txtCatDesc.TabIndex = 9
        '
        'txtSCatCode
        '
        Me.txtSCatCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cSCategoryCode", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSCatCode.Location = New System.Drawing.Point(106, 98)
        Me.txtSCatCode.Name = "txtSCatCode"
        Me.txtSCatCode.R_ConductorGridSource = Nothing
        Me.txtSCatCode.R_ConductorSource = Me.conHeader
        Me.txtSCatCode.R_EnableADD = True
        Me.txtSCatCode.R_EnableEDIT = True
        Me.txtSCatCode.R_UDT = Nothing
        Me.txtSCatCode.Size = New System.Drawing.Size(100, 20)
        Me.txtSCatCode.TabIndex = 10
        '
        'txtCatCode
        '
        Me.txtCatCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cCategoryCode", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtCatCode.Location = New System.Drawing.Point(106, 74)
        Me.txtCatCode.Name = "txtCatCode"
        Me.txtCatCode.R_ConductorGridSource = Nothing
        Me.txtCatCode.R_ConductorSource = Me.conHeader
        Me.txtCatCode.R_EnableADD = True
        Me.txtCatCode.R_EnableEDIT = True
        Me.txtCatCode.R_UDT = Nothing
        Me.txtCatCode.Size = New System.Drawing.Size(100, 20)
        Me.txtCatCode.TabIndex = 7
        '
        'txtJrnGrpDesc
        '
        Me.txtJrnGrpDesc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cJrnGrpName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtJrnGrpDesc.Enabled = False
        Me.txtJrnGrpDesc.Location = New System.Drawing.Point(238, 50)
        Me.txtJrnGrpDesc.Name = "txtJrnGrpDesc"
        Me.txtJrnGrpDesc.R_ConductorGridSource = Nothing
        Me.txtJrnGrpDesc.R_ConductorSource = Me.conHeader
        Me.txtJrnGrpDesc.R_UDT = Nothing
        Me.txtJrnGrpDesc.Size = New System.Drawing.Size(380, 20)
        Me.txtJrnGrpDesc.TabIndex = 6
        '
        'txtJrnGrpCode
        '
        Me.txtJrnGrpCode.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cJrnGrpCode", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtJrnGrpCode.Location = New System.Drawing.Point(106, 50)
        Me.txtJrnGrpCode.Name = "txtJrnGrpCode"
        Me.txtJrnGrpCode.R_ConductorGridSource = Nothing
        Me.txtJrnGrpCode.R_ConductorSource = Me.conHeader
        Me.txtJrnGrpCode.R_EnableADD = True
        Me.txtJrnGrpCode.R_EnableEDIT = True
        Me.txtJrnGrpCode.R_UDT = Nothing
        Me.txtJrnGrpCode.Size = New System.Drawing.Size(100, 20)
        Me.txtJrnGrpCode.TabIndex = 4
        '
        'txtPrdctNameAlias
        '
        Me.txtPrdctNameAlias.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cProductNameAlias", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPrdctNameAlias.Location = New System.Drawing.Point(106, 26)
        Me.txtPrdctNameAlias.Name = "txtPrdctNameAlias"
        Me.txtPrdctNameAlias.R_ConductorGridSource = Nothing
        Me.txtPrdctNameAlias.R_ConductorSource = Me.conHeader
        Me.txtPrdctNameAlias.R_EnableADD = True
        Me.txtPrdctNameAlias.R_EnableEDIT = True
        Me.txtPrdctNameAlias.R_UDT = Nothing
        Me.txtPrdctNameAlias.Size = New System.Drawing.Size(380, 20)
        Me.txtPrdctNameAlias.TabIndex = 3
        '
        'txtPrdctName
        '
        Me.txtPrdctName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cProductName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPrdctName.Location = New System.Drawing.Point(296, 2)
        Me.txtPrdctName.Name = "txtPrdctName"
        Me.txtPrdctName.R_ConductorGridSource = Nothing
        Me.txtPrdctName.R_ConductorSource = Me.conHeader
        Me.txtPrdctName.R_EnableADD = True
        Me.txtPrdctName.R_EnableEDIT = True
        Me.txtPrdctName.R_UDT = Nothing
        Me.txtPrdctName.Size = New System.Drawing.Size(380, 20)
        Me.txtPrdctName.TabIndex = 2
        '
        'btnLookupPrdct
        '
        Me.btnLookupPrdct.Location = New System.Drawing.Point(265, 2)
        Me.btnLookupPrdct.Name = "btnLookupPrdct"
        Me.btnLookupPrdct.R_ConductorGridSource = Nothing
        Me.btnLookupPrdct.R_ConductorSource = Me.conHeader
        Me.btnLookupPrdct.R_DescriptionId = Nothing
        Me.btnLookupPrdct.R_EnableADD = True
        Me.btnLookupPrdct.R_Field_Description = ""
        Me.btnLookupPrdct.R_Field_Value = ""
        Me.btnLookupPrdct.R_ResourceId = Nothing
        Me.btnLookupPrdct.R_TextBox_Description = Nothing
        Me.btnLookupPrdct.R_TextBox_Value = Nothing
        Me.btnLookupPrdct.R_Title = Nothing
        Me.btnLookupPrdct.Size = New System.Drawing.Size(30, 20)
        Me.btnLookupPrdct.TabIndex = 1
        Me.btnLookupPrdct.Text = "..."
        '
        'txtPrdctId
        '
        Me.txtPrdctId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cProductId", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPrdctId.Location = New System.Drawing.Point(106, 2)
        Me.txtPrdctId.Name = "txtPrdctId"
        Me.txtPrdctId.R_ConductorGridSource = Nothing
        Me.txtPrdctId.R_ConductorSource = Me.conHeader
        Me.txtPrdctId.R_EnableADD = True
        Me.txtPrdctId.R_UDT = Nothing
        Me.txtPrdctId.Size = New System.Drawing.Size(158, 20)
        Me.txtPrdctId.TabIndex = 0
        '
        'R_RadLabel13
        '
        Me.R_RadLabel13.AutoSize = False
        Me.R_RadLabel13.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel13.Location = New System.Drawing.Point(0, 291)
        Me.R_RadLabel13.Name = "R_RadLabel13"
        Me.R_RadLabel13.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel13.R_ResourceId = "_clblPic"
        Me.R_RadLabel13.Size = New System.Drawing.Size(59, 18)
        Me.R_RadLabel13.TabIndex = 70
        Me.R_RadLabel13.Text = "_Picture"
        '
        'R_RadLabel12
        '
        Me.R_RadLabel12.AutoSize = False
        Me.R_RadLabel12.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel12.Location = New System.Drawing.Point(0, 267)
        Me.R_RadLabel12.Name = "R_RadLabel12"
        Me.R_RadLabel12.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel12.R_ResourceId = "_clblMaxStock"
        Me.R_RadLabel12.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel12.TabIndex = 68
        Me.R_RadLabel12.Text = "_MaximumStock"
        '
        'R_RadLabel11
        '
        Me.R_RadLabel11.AutoSize = False
        Me.R_RadLabel11.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel11.Location = New System.Drawing.Point(0, 243)
        Me.R_RadLabel11.Name = "R_RadLabel11"
        Me.R_RadLabel11.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel11.R_ResourceId = "_clblReorderLvl"
        Me.R_RadLabel11.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel11.TabIndex = 65
        Me.R_RadLabel11.Text = "_ReorderLevel"
        '
        'R_RadLabel10
        '
        Me.R_RadLabel10.AutoSize = False
        Me.R_RadLabel10.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel10.Location = New System.Drawing.Point(0, 219)
        Me.R_RadLabel10.Name = "R_RadLabel10"
        Me.R_RadLabel10.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel10.R_ResourceId = "_clblMinStock"
        Me.R_RadLabel10.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel10.TabIndex = 62
        Me.R_RadLabel10.Text = "_MinimumStock"
        '
        'R_RadLabel9
        '
        Me.R_RadLabel9.AutoSize = False
        Me.R_RadLabel9.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel9.Location = New System.Drawing.Point(0, 195)
        Me.R_RadLabel9.Name = "R_RadLabel9"
        Me.R_RadLabel9.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel9.R_ResourceId = "_clblLeadTime"
        Me.R_RadLabel9.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel9.TabIndex = 59
        Me.R_RadLabel9.Text = "_LeadTime"
        '
        'R_RadLabel8
        '
        Me.R_RadLabel8.AutoSize = False
        Me.R_RadLabel8.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel8.Location = New System.Drawing.Point(0, 171)
        Me.R_RadLabel8.Name = "R_RadLabel8"
        Me.R_RadLabel8.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel8.R_ResourceId = "_clblPurchseUnit"
        Me.R_RadLabel8.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel8.TabIndex = 57
        Me.R_RadLabel8.Text = "_PurchaseUnit"
        '
        'R_RadLabel7
        '
        Me.R_RadLabel7.AutoSize = False
        Me.R_RadLabel7.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel7.Location = New System.Drawing.Point(0, 147)
        Me.R_RadLabel7.Name = "R_RadLabel7"
        Me.R_RadLabel7.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel7.R_ResourceId = "_clblStockTakeUnit"
        Me.R_RadLabel7.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel7.TabIndex = 53
        Me.R_RadLabel7.Text = "_StockTakeUnit"
        '
        'R_RadLabel6
        '
        Me.R_RadLabel6.AutoSize = False
        Me.R_RadLabel6.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel6.Location = New System.Drawing.Point(0, 123)
        Me.R_RadLabel6.Name = "R_RadLabel6"
        Me.R_RadLabel6.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel6.R_ResourceId = "_clblUnit"
        Me.R_RadLabel6.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel6.TabIndex = 50
        Me.R_RadLabel6.Text = "_Unit"
        '
        'R_RadLabel5
        '
        Me.R_RadLabel5.AutoSize = False
        Me.R_RadLabel5.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel5.Location = New System.Drawing.Point(0, 99)
        Me.R_RadLabel5.Name = "R_RadLabel5"
        Me.R_RadLabel5.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel5.R_ResourceId = "_clblSubCat"
        Me.R_RadLabel5.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel5.TabIndex = 49
        Me.R_RadLabel5.Text = "_SubCategory"
        '
        'R_RadLabel4
        '
        Me.R_RadLabel4.AutoSize = False
        Me.R_RadLabel4.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel4.Location = New System.Drawing.Point(0, 75)
        Me.R_RadLabel4.Name = "R_RadLabel4"
        Me.R_RadLabel4.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel4.R_ResourceId = "_clblCat"
        Me.R_RadLabel4.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel4.TabIndex = 48
        Me.R_RadLabel4.Text = "_Category"
        '
        'R_RadLabel3
        '
        Me.R_RadLabel3.AutoSize = False
        Me.R_RadLabel3.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel3.Location = New System.Drawing.Point(0, 51)
        Me.R_RadLabel3.Name = "R_RadLabel3"
        Me.R_RadLabel3.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel3.R_ResourceId = "_clblJrnGrp"
        Me.R_RadLabel3.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel3.TabIndex = 47
        Me.R_RadLabel3.Text = "_JournalGroup"
        '
        'R_RadLabel2
        '
        Me.R_RadLabel2.AutoSize = False
        Me.R_RadLabel2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel2.Location = New System.Drawing.Point(0, 27)
        Me.R_RadLabel2.Name = "R_RadLabel2"
        Me.R_RadLabel2.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel2.R_ResourceId = "_clblAlias"
        Me.R_RadLabel2.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel2.TabIndex = 46
        Me.R_RadLabel2.Text = "_Alias"
        '
        'R_RadLabel1
        '
        Me.R_RadLabel1.AutoSize = False
        Me.R_RadLabel1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel1.Location = New System.Drawing.Point(0, 3)
        Me.R_RadLabel1.Name = "R_RadLabel1"
        Me.R_RadLabel1.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel1.R_ResourceId = "_clblPrdct"
        Me.R_RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel1.TabIndex = 45
        Me.R_RadLabel1.Text = "_Product"
        '
        'pvProductInfo
        '
        Me.pvProductInfo.Controls.Add(Me.R_RadGroupBox2)
        Me.pvProductInfo.Controls.Add(Me.R_RadTextBox27)
        Me.pvProductInfo.Controls.Add(Me.R_RadTextBox26)
        Me.pvProductInfo.Controls.Add(Me.R_RadLabel30)
        Me.pvProductInfo.ItemSize = New System.Drawing.SizeF(113.0!, 24.0!)
        Me.pvProductInfo.Location = New System.Drawing.Point(10, 33)
        Me.pvProductInfo.Name = "pvProductInfo"
        Me.pvProductInfo.Size = New System.Drawing.Size(719, 470)
        Me.pvProductInfo.Text = "Product Information"
        '
        'R_RadGroupBox2
        '
        Me.R_RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel66)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel65)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel64)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel63)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel62)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel61)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel60)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel59)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel58)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel57)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel56)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel55)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel54)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel53)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel52)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel51)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel50)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel49)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel48)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel47)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox19)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox18)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel46)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel45)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel44)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox17)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel43)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel42)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox16)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel41)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel40)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel39)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel38)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox15)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox14)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel37)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox13)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel36)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel35)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox12)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox11)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel34)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel33)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel32)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadMaskedEditBox10)
        Me.R_RadGroupBox2.Controls.Add(Me.R_RadLabel31)
        Me.R_RadGroupBox2.Controls.Add(Me.ShapeContainer1)
        Me.R_RadGroupBox2.HeaderText = "R_RadGroupBox2"
        Me.R_RadGroupBox2.Location = New System.Drawing.Point(3, 34)
        Me.R_RadGroupBox2.Name = "R_RadGroupBox2"
        Me.R_RadGroupBox2.R_ConductorGridSource = Nothing
        Me.R_RadGroupBox2.R_ConductorSource = Nothing
        Me.R_RadGroupBox2.R_ResourceId = "_cgbInfo"
        Me.R_RadGroupBox2.Size = New System.Drawing.Size(713, 429)
        Me.R_RadGroupBox2.TabIndex = 3
        Me.R_RadGroupBox2.Text = "R_RadGroupBox2"
        '
        'R_RadLabel66
        '
        Me.R_RadLabel66.AutoSize = False
        Me.R_RadLabel66.BorderVisible = True
        Me.R_RadLabel66.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel66.Location = New System.Drawing.Point(355, 367)
        Me.R_RadLabel66.Name = "R_RadLabel66"
        Me.R_RadLabel66.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel66.R_ResourceId = Nothing
        Me.R_RadLabel66.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel66.TabIndex = 41
        Me.R_RadLabel66.Text = "R_RadLabel66"
        Me.R_RadLabel66.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel65
        '
        Me.R_RadLabel65.AutoSize = False
        Me.R_RadLabel65.BorderVisible = True
        Me.R_RadLabel65.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel65.Location = New System.Drawing.Point(257, 367)
        Me.R_RadLabel65.Name = "R_RadLabel65"
        Me.R_RadLabel65.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel65.R_ResourceId = Nothing
        Me.R_RadLabel65.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel65.TabIndex = 40
        Me.R_RadLabel65.Text = "R_RadLabel65"
        Me.R_RadLabel65.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel64
        '
        Me.R_RadLabel64.AutoSize = False
        Me.R_RadLabel64.BorderVisible = True
        Me.R_RadLabel64.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel64.Location = New System.Drawing.Point(159, 367)
        Me.R_RadLabel64.Name = "R_RadLabel64"
        Me.R_RadLabel64.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel64.R_ResourceId = "clblMovement"
        Me.R_RadLabel64.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel64.TabIndex = 39
        Me.R_RadLabel64.Text = "_Movement"
        Me.R_RadLabel64.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel63
        '
        Me.R_RadLabel63.AutoSize = False
        Me.R_RadLabel63.BorderVisible = True
        Me.R_RadLabel63.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel63.Location = New System.Drawing.Point(355, 351)
        Me.R_RadLabel63.Name = "R_RadLabel63"
        Me.R_RadLabel63.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel63.R_ResourceId = Nothing
        Me.R_RadLabel63.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel63.TabIndex = 38
        Me.R_RadLabel63.Text = "R_RadLabel63"
        Me.R_RadLabel63.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel62
        '
        Me.R_RadLabel62.AutoSize = False
        Me.R_RadLabel62.BorderVisible = True
        Me.R_RadLabel62.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel62.Location = New System.Drawing.Point(257, 351)
        Me.R_RadLabel62.Name = "R_RadLabel62"
        Me.R_RadLabel62.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel62.R_ResourceId = Nothing
        Me.R_RadLabel62.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel62.TabIndex = 37
        Me.R_RadLabel62.Text = "R_RadLabel62"
        Me.R_RadLabel62.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel61
        '
        Me.R_RadLabel61.AutoSize = False
        Me.R_RadLabel61.BorderVisible = True
        Me.R_RadLabel61.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel61.Location = New System.Drawing.Point(159, 351)
        Me.R_RadLabel61.Name = "R_RadLabel61"
        Me.R_RadLabel61.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel61.R_ResourceId = "clblStockTake"
        Me.R_RadLabel61.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel61.TabIndex = 35
        Me.R_RadLabel61.Text = "_StockTake"
        Me.R_RadLabel61.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel60
        '
        Me.R_RadLabel60.AutoSize = False
        Me.R_RadLabel60.BorderVisible = True
        Me.R_RadLabel60.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel60.Location = New System.Drawing.Point(355, 335)
        Me.R_RadLabel60.Name = "R_RadLabel60"
        Me.R_RadLabel60.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel60.R_ResourceId = Nothing
        Me.R_RadLabel60.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel60.TabIndex = 36
        Me.R_RadLabel60.Text = "R_RadLabel60"
        Me.R_RadLabel60.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel59
        '
        Me.R_RadLabel59.AutoSize = False
        Me.R_RadLabel59.BorderVisible = True
        Me.R_RadLabel59.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel59.Location = New System.Drawing.Point(257, 335)
        Me.R_RadLabel59.Name = "R_RadLabel59"
        Me.R_RadLabel59.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel59.R_ResourceId = Nothing
        Me.R_RadLabel59.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel59.TabIndex = 35
        Me.R_RadLabel59.Text = "R_RadLabel59"
        Me.R_RadLabel59.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel58
        '
        Me.R_RadLabel58.AutoSize = False
        Me.R_RadLabel58.BorderVisible = True
        Me.R_RadLabel58.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel58.Location = New System.Drawing.Point(159, 335)
        Me.R_RadLabel58.Name = "R_RadLabel58"
        Me.R_RadLabel58.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel58.R_ResourceId = "clblIssue"
        Me.R_RadLabel58.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel58.TabIndex = 34
        Me.R_RadLabel58.Text = "_Issue"
        Me.R_RadLabel58.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel57
        '
        Me.R_RadLabel57.AutoSize = False
        Me.R_RadLabel57.BorderVisible = True
        Me.R_RadLabel57.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel57.Location = New System.Drawing.Point(355, 320)
        Me.R_RadLabel57.Name = "R_RadLabel57"
        Me.R_RadLabel57.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel57.R_ResourceId = Nothing
        Me.R_RadLabel57.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel57.TabIndex = 33
        Me.R_RadLabel57.Text = "R_RadLabel57"
        Me.R_RadLabel57.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel56
        '
        Me.R_RadLabel56.AutoSize = False
        Me.R_RadLabel56.BorderVisible = True
        Me.R_RadLabel56.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel56.Location = New System.Drawing.Point(257, 320)
        Me.R_RadLabel56.Name = "R_RadLabel56"
        Me.R_RadLabel56.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel56.R_ResourceId = Nothing
        Me.R_RadLabel56.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel56.TabIndex = 32
        Me.R_RadLabel56.Text = "R_RadLabel56"
        Me.R_RadLabel56.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel55
        '
        Me.R_RadLabel55.AutoSize = False
        Me.R_RadLabel55.BorderVisible = True
        Me.R_RadLabel55.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel55.Location = New System.Drawing.Point(159, 320)
        Me.R_RadLabel55.Name = "R_RadLabel55"
        Me.R_RadLabel55.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel55.R_ResourceId = "clblReceipt"
        Me.R_RadLabel55.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel55.TabIndex = 31
        Me.R_RadLabel55.Text = "_Receipt"
        Me.R_RadLabel55.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel54
        '
        Me.R_RadLabel54.AutoSize = False
        Me.R_RadLabel54.BorderVisible = True
        Me.R_RadLabel54.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel54.Location = New System.Drawing.Point(355, 304)
        Me.R_RadLabel54.Name = "R_RadLabel54"
        Me.R_RadLabel54.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel54.R_ResourceId = Nothing
        Me.R_RadLabel54.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel54.TabIndex = 30
        Me.R_RadLabel54.Text = "R_RadLabel54"
        Me.R_RadLabel54.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel53
        '
        Me.R_RadLabel53.AutoSize = False
        Me.R_RadLabel53.BorderVisible = True
        Me.R_RadLabel53.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel53.Location = New System.Drawing.Point(257, 304)
        Me.R_RadLabel53.Name = "R_RadLabel53"
        Me.R_RadLabel53.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel53.R_ResourceId = Nothing
        Me.R_RadLabel53.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel53.TabIndex = 29
        Me.R_RadLabel53.Text = "R_RadLabel53"
        Me.R_RadLabel53.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel52
        '
        Me.R_RadLabel52.AutoSize = False
        Me.R_RadLabel52.BorderVisible = True
        Me.R_RadLabel52.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel52.Location = New System.Drawing.Point(159, 304)
        Me.R_RadLabel52.Name = "R_RadLabel52"
        Me.R_RadLabel52.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel52.R_ResourceId = "clblPurchase"
        Me.R_RadLabel52.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel52.TabIndex = 28
        Me.R_RadLabel52.Text = "_Purchase"
        Me.R_RadLabel52.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel51
        '
        Me.R_RadLabel51.AutoSize = False
        Me.R_RadLabel51.BorderVisible = True
        Me.R_RadLabel51.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel51.Location = New System.Drawing.Point(355, 289)
        Me.R_RadLabel51.Name = "R_RadLabel51"
        Me.R_RadLabel51.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel51.R_ResourceId = "_clblAmount"
        Me.R_RadLabel51.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel51.TabIndex = 27
        Me.R_RadLabel51.Text = "_Amount"
        Me.R_RadLabel51.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel50
        '
        Me.R_RadLabel50.AutoSize = False
        Me.R_RadLabel50.BorderVisible = True
        Me.R_RadLabel50.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel50.Location = New System.Drawing.Point(257, 289)
        Me.R_RadLabel50.Name = "R_RadLabel50"
        Me.R_RadLabel50.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel50.R_ResourceId = "_clblDate"
        Me.R_RadLabel50.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel50.TabIndex = 26
        Me.R_RadLabel50.Text = "_Date"
        Me.R_RadLabel50.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel49
        '
        Me.R_RadLabel49.AutoSize = False
        Me.R_RadLabel49.BorderVisible = True
        Me.R_RadLabel49.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel49.Location = New System.Drawing.Point(159, 289)
        Me.R_RadLabel49.Name = "R_RadLabel49"
        Me.R_RadLabel49.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel49.R_ResourceId = "_clblLastAct"
        Me.R_RadLabel49.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel49.TabIndex = 25
        Me.R_RadLabel49.Text = "_LastActivity"
        Me.R_RadLabel49.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'R_RadLabel48
        '
        Me.R_RadLabel48.AutoSize = False
        Me.R_RadLabel48.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel48.Location = New System.Drawing.Point(519, 254)
        Me.R_RadLabel48.Name = "R_RadLabel48"
        Me.R_RadLabel48.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel48.R_ResourceId = Nothing
        Me.R_RadLabel48.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel48.TabIndex = 24
        Me.R_RadLabel48.Text = "_IDR"
        '
        'R_RadLabel47
        '
        Me.R_RadLabel47.AutoSize = False
        Me.R_RadLabel47.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel47.Location = New System.Drawing.Point(519, 230)
        Me.R_RadLabel47.Name = "R_RadLabel47"
        Me.R_RadLabel47.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel47.R_ResourceId = Nothing
        Me.R_RadLabel47.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel47.TabIndex = 23
        Me.R_RadLabel47.Text = "_IDR"
        '
        'R_RadMaskedEditBox19
        '
        Me.R_RadMaskedEditBox19.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nValueOnHand", True))
        Me.R_RadMaskedEditBox19.Enabled = False
        Me.R_RadMaskedEditBox19.Location = New System.Drawing.Point(243, 253)
        Me.R_RadMaskedEditBox19.Name = "R_RadMaskedEditBox19"
        Me.R_RadMaskedEditBox19.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox19.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox19.R_MaximumDigit = 17
        Me.R_RadMaskedEditBox19.Size = New System.Drawing.Size(273, 20)
        Me.R_RadMaskedEditBox19.TabIndex = 22
        Me.R_RadMaskedEditBox19.TabStop = False
        Me.R_RadMaskedEditBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'R_RadMaskedEditBox18
        '
        Me.R_RadMaskedEditBox18.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nReplacementCost", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.R_RadMaskedEditBox18.Location = New System.Drawing.Point(243, 229)
        Me.R_RadMaskedEditBox18.Name = "R_RadMaskedEditBox18"
        Me.R_RadMaskedEditBox18.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox18.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox18.R_EnableADD = True
        Me.R_RadMaskedEditBox18.R_EnableEDIT = True
        Me.R_RadMaskedEditBox18.R_MaximumDigit = 17
        Me.R_RadMaskedEditBox18.Size = New System.Drawing.Size(273, 20)
        Me.R_RadMaskedEditBox18.TabIndex = 21
        Me.R_RadMaskedEditBox18.TabStop = False
        Me.R_RadMaskedEditBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'R_RadLabel46
        '
        Me.R_RadLabel46.AutoSize = False
        Me.R_RadLabel46.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel46.Location = New System.Drawing.Point(111, 254)
        Me.R_RadLabel46.Name = "R_RadLabel46"
        Me.R_RadLabel46.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel46.R_ResourceId = "_clblValonHand"
        Me.R_RadLabel46.Size = New System.Drawing.Size(125, 18)
        Me.R_RadLabel46.TabIndex = 20
        Me.R_RadLabel46.Text = "_ValueOnHand"
        '
        'R_RadLabel45
        '
        Me.R_RadLabel45.AutoSize = False
        Me.R_RadLabel45.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel45.Location = New System.Drawing.Point(111, 230)
        Me.R_RadLabel45.Name = "R_RadLabel45"
        Me.R_RadLabel45.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel45.R_ResourceId = "_clblRepCost"
        Me.R_RadLabel45.Size = New System.Drawing.Size(125, 18)
        Me.R_RadLabel45.TabIndex = 19
        Me.R_RadLabel45.Text = "_ReplacementCost"
        '
        'R_RadLabel44
        '
        Me.R_RadLabel44.AutoSize = False
        Me.R_RadLabel44.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel44.Location = New System.Drawing.Point(568, 202)
        Me.R_RadLabel44.Name = "R_RadLabel44"
        Me.R_RadLabel44.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel44.R_ResourceId = Nothing
        Me.R_RadLabel44.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel44.TabIndex = 5
        Me.R_RadLabel44.Text = "_KG"
        '
        'R_RadMaskedEditBox17
        '
        Me.R_RadMaskedEditBox17.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nAvailInFut", True))
        Me.R_RadMaskedEditBox17.Enabled = False
        Me.R_RadMaskedEditBox17.Location = New System.Drawing.Point(437, 201)
        Me.R_RadMaskedEditBox17.Name = "R_RadMaskedEditBox17"
        Me.R_RadMaskedEditBox17.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox17.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox17.Size = New System.Drawing.Size(125, 20)
        Me.R_RadMaskedEditBox17.TabIndex = 18
        Me.R_RadMaskedEditBox17.TabStop = False
        '
        'R_RadLabel43
        '
        Me.R_RadLabel43.AutoSize = False
        Me.R_RadLabel43.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel43.Location = New System.Drawing.Point(305, 202)
        Me.R_RadLabel43.Name = "R_RadLabel43"
        Me.R_RadLabel43.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel43.R_ResourceId = "_clblAvailInFut"
        Me.R_RadLabel43.Size = New System.Drawing.Size(125, 18)
        Me.R_RadLabel43.TabIndex = 17
        Me.R_RadLabel43.Text = "_AvailableInFuture"
        '
        'R_RadLabel42
        '
        Me.R_RadLabel42.AutoSize = False
        Me.R_RadLabel42.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel42.Location = New System.Drawing.Point(568, 175)
        Me.R_RadLabel42.Name = "R_RadLabel42"
        Me.R_RadLabel42.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel42.R_ResourceId = Nothing
        Me.R_RadLabel42.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel42.TabIndex = 4
        Me.R_RadLabel42.Text = "_KG"
        '
        'R_RadMaskedEditBox16
        '
        Me.R_RadMaskedEditBox16.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nOutGoing", True))
        Me.R_RadMaskedEditBox16.Enabled = False
        Me.R_RadMaskedEditBox16.Location = New System.Drawing.Point(437, 174)
        Me.R_RadMaskedEditBox16.Name = "R_RadMaskedEditBox16"
        Me.R_RadMaskedEditBox16.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox16.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox16.R_MaximumDigit = 20
        Me.R_RadMaskedEditBox16.Size = New System.Drawing.Size(125, 20)
        Me.R_RadMaskedEditBox16.TabIndex = 16
        Me.R_RadMaskedEditBox16.TabStop = False
        '
        'R_RadLabel41
        '
        Me.R_RadLabel41.AutoSize = False
        Me.R_RadLabel41.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel41.Location = New System.Drawing.Point(355, 149)
        Me.R_RadLabel41.Name = "R_RadLabel41"
        Me.R_RadLabel41.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel41.R_ResourceId = Nothing
        Me.R_RadLabel41.Size = New System.Drawing.Size(13, 18)
        Me.R_RadLabel41.TabIndex = 8
        Me.R_RadLabel41.Text = "+"
        '
        'R_RadLabel40
        '
        Me.R_RadLabel40.AutoSize = False
        Me.R_RadLabel40.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel40.Location = New System.Drawing.Point(331, 175)
        Me.R_RadLabel40.Name = "R_RadLabel40"
        Me.R_RadLabel40.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel40.R_ResourceId = "_clblOutgoing"
        Me.R_RadLabel40.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel40.TabIndex = 15
        Me.R_RadLabel40.Text = "_OutGoing"
        '
        'R_RadLabel39
        '
        Me.R_RadLabel39.AutoSize = False
        Me.R_RadLabel39.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel39.Location = New System.Drawing.Point(118, 149)
        Me.R_RadLabel39.Name = "R_RadLabel39"
        Me.R_RadLabel39.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel39.R_ResourceId = "_clblPreout"
        Me.R_RadLabel39.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel39.TabIndex = 14
        Me.R_RadLabel39.Text = "_PreOut"
        '
        'R_RadLabel38
        '
        Me.R_RadLabel38.AutoSize = False
        Me.R_RadLabel38.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel38.Location = New System.Drawing.Point(118, 123)
        Me.R_RadLabel38.Name = "R_RadLabel38"
        Me.R_RadLabel38.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel38.R_ResourceId = "_clblRsrve"
        Me.R_RadLabel38.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel38.TabIndex = 13
        Me.R_RadLabel38.Text = "_Reserve"
        '
        'R_RadMaskedEditBox15
        '
        Me.R_RadMaskedEditBox15.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nQtyPreOut", True))
        Me.R_RadMaskedEditBox15.Enabled = False
        Me.R_RadMaskedEditBox15.Location = New System.Drawing.Point(224, 148)
        Me.R_RadMaskedEditBox15.Name = "R_RadMaskedEditBox15"
        Me.R_RadMaskedEditBox15.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox15.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox15.R_MaximumDigit = 17
        Me.R_RadMaskedEditBox15.Size = New System.Drawing.Size(125, 20)
        Me.R_RadMaskedEditBox15.TabIndex = 12
        Me.R_RadMaskedEditBox15.TabStop = False
        '
        'R_RadMaskedEditBox14
        '
        Me.R_RadMaskedEditBox14.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nQtyReserve", True))
        Me.R_RadMaskedEditBox14.Enabled = False
        Me.R_RadMaskedEditBox14.Location = New System.Drawing.Point(224, 122)
        Me.R_RadMaskedEditBox14.Name = "R_RadMaskedEditBox14"
        Me.R_RadMaskedEditBox14.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox14.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox14.R_MaximumDigit = 17
        Me.R_RadMaskedEditBox14.Size = New System.Drawing.Size(125, 20)
        Me.R_RadMaskedEditBox14.TabIndex = 11
        Me.R_RadMaskedEditBox14.TabStop = False
        '
        'R_RadLabel37
        '
        Me.R_RadLabel37.AutoSize = False
        Me.R_RadLabel37.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel37.Location = New System.Drawing.Point(568, 98)
        Me.R_RadLabel37.Name = "R_RadLabel37"
        Me.R_RadLabel37.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel37.R_ResourceId = Nothing
        Me.R_RadLabel37.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel37.TabIndex = 3
        Me.R_RadLabel37.Text = "_KG"
        '
        'R_RadMaskedEditBox13
        '
        Me.R_RadMaskedEditBox13.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nIncoming", True))
        Me.R_RadMaskedEditBox13.Enabled = False
        Me.R_RadMaskedEditBox13.Location = New System.Drawing.Point(437, 97)
        Me.R_RadMaskedEditBox13.Name = "R_RadMaskedEditBox13"
        Me.R_RadMaskedEditBox13.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox13.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox13.R_MaximumDigit = 20
        Me.R_RadMaskedEditBox13.Size = New System.Drawing.Size(125, 20)
        Me.R_RadMaskedEditBox13.TabIndex = 10
        Me.R_RadMaskedEditBox13.TabStop = False
        '
        'R_RadLabel36
        '
        Me.R_RadLabel36.AutoSize = False
        Me.R_RadLabel36.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel36.Location = New System.Drawing.Point(331, 98)
        Me.R_RadLabel36.Name = "R_RadLabel36"
        Me.R_RadLabel36.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel36.R_ResourceId = "_clblIncom"
        Me.R_RadLabel36.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel36.TabIndex = 9
        Me.R_RadLabel36.Text = "_Incoming"
        '
        'R_RadLabel35
        '
        Me.R_RadLabel35.AutoSize = False
        Me.R_RadLabel35.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel35.Location = New System.Drawing.Point(359, 72)
        Me.R_RadLabel35.Name = "R_RadLabel35"
        Me.R_RadLabel35.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel35.R_ResourceId = Nothing
        Me.R_RadLabel35.Size = New System.Drawing.Size(13, 18)
        Me.R_RadLabel35.TabIndex = 7
        Me.R_RadLabel35.Text = "+"
        '
        'R_RadMaskedEditBox12
        '
        Me.R_RadMaskedEditBox12.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nQtyPreIn", True))
        Me.R_RadMaskedEditBox12.Enabled = False
        Me.R_RadMaskedEditBox12.Location = New System.Drawing.Point(224, 71)
        Me.R_RadMaskedEditBox12.Name = "R_RadMaskedEditBox12"
        Me.R_RadMaskedEditBox12.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox12.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox12.R_MaximumDigit = 17
        Me.R_RadMaskedEditBox12.Size = New System.Drawing.Size(125, 20)
        Me.R_RadMaskedEditBox12.TabIndex = 6
        Me.R_RadMaskedEditBox12.TabStop = False
        '
        'R_RadMaskedEditBox11
        '
        Me.R_RadMaskedEditBox11.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nQtyOrder", True))
        Me.R_RadMaskedEditBox11.Enabled = False
        Me.R_RadMaskedEditBox11.Location = New System.Drawing.Point(224, 47)
        Me.R_RadMaskedEditBox11.Name = "R_RadMaskedEditBox11"
        Me.R_RadMaskedEditBox11.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox11.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox11.R_MaximumDigit = 17
        Me.R_RadMaskedEditBox11.Size = New System.Drawing.Size(125, 20)
        Me.R_RadMaskedEditBox11.TabIndex = 5
        Me.R_RadMaskedEditBox11.TabStop = False
        '
        'R_RadLabel34
        '
        Me.R_RadLabel34.AutoSize = False
        Me.R_RadLabel34.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel34.Location = New System.Drawing.Point(118, 72)
        Me.R_RadLabel34.Name = "R_RadLabel34"
        Me.R_RadLabel34.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel34.R_ResourceId = "_clblPrein"
        Me.R_RadLabel34.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel34.TabIndex = 4
        Me.R_RadLabel34.Text = "_PreIn"
        '
        'R_RadLabel33
        '
        Me.R_RadLabel33.AutoSize = False
        Me.R_RadLabel33.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel33.Location = New System.Drawing.Point(118, 48)
        Me.R_RadLabel33.Name = "R_RadLabel33"
        Me.R_RadLabel33.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel33.R_ResourceId = "_clblOrder"
        Me.R_RadLabel33.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel33.TabIndex = 3
        Me.R_RadLabel33.Text = "_Order"
        '
        'R_RadLabel32
        '
        Me.R_RadLabel32.AutoSize = False
        Me.R_RadLabel32.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel32.Location = New System.Drawing.Point(568, 20)
        Me.R_RadLabel32.Name = "R_RadLabel32"
        Me.R_RadLabel32.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel32.R_ResourceId = Nothing
        Me.R_RadLabel32.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel32.TabIndex = 2
        Me.R_RadLabel32.Text = "_KG"
        '
        'R_RadMaskedEditBox10
        '
        Me.R_RadMaskedEditBox10.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.bsconHeader, "nQtyOnHand", True))
        Me.R_RadMaskedEditBox10.Enabled = False
        Me.R_RadMaskedEditBox10.Location = New System.Drawing.Point(437, 19)
        Me.R_RadMaskedEditBox10.Name = "R_RadMaskedEditBox10"
        Me.R_RadMaskedEditBox10.R_ConductorGridSource = Nothing
        Me.R_RadMaskedEditBox10.R_ConductorSource = Me.conHeader
        Me.R_RadMaskedEditBox10.R_MaximumDigit = 17
        Me.R_RadMaskedEditBox10.Size = New System.Drawing.Size(125, 20)
        Me.R_RadMaskedEditBox10.TabIndex = 1
        Me.R_RadMaskedEditBox10.TabStop = False
        '
        'R_RadLabel31
        '
        Me.R_RadLabel31.AutoSize = False
        Me.R_RadLabel31.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel31.Location = New System.Drawing.Point(331, 20)
        Me.R_RadLabel31.Name = "R_RadLabel31"
        Me.R_RadLabel31.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel31.R_ResourceId = "_clblOnHand"
        Me.R_RadLabel31.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel31.TabIndex = 0
        Me.R_RadLabel31.Text = "_OnHand"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(2, 18)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(709, 409)
        Me.ShapeContainer1.TabIndex = 8
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 107
        Me.LineShape3.X2 = 597
        Me.LineShape3.Y1 = 179
        Me.LineShape3.Y2 = 179
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 221
        Me.LineShape2.X2 = 371
        Me.LineShape2.Y1 = 153
        Me.LineShape2.Y2 = 153
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 221
        Me.LineShape1.X2 = 371
        Me.LineShape1.Y1 = 76
        Me.LineShape1.Y2 = 76
        '
        'R_RadTextBox27
        '
        Me.R_RadTextBox27.Enabled = False
        Me.R_RadTextBox27.Location = New System.Drawing.Point(263, 8)
        Me.R_RadTextBox27.Name = "R_RadTextBox27"
        Me.R_RadTextBox27.R_ConductorGridSource = Nothing
        Me.R_RadTextBox27.R_ConductorSource = Nothing
        Me.R_RadTextBox27.R_UDT = Nothing
        Me.R_RadTextBox27.Size = New System.Drawing.Size(316, 20)
        Me.R_RadTextBox27.TabIndex = 2
        '
        'R_RadTextBox26
        '
        Me.R_RadTextBox26.Enabled = False
        Me.R_RadTextBox26.Location = New System.Drawing.Point(162, 8)
        Me.R_RadTextBox26.Name = "R_RadTextBox26"
        Me.R_RadTextBox26.R_ConductorGridSource = Nothing
        Me.R_RadTextBox26.R_ConductorSource = Nothing
        Me.R_RadTextBox26.R_UDT = Nothing
        Me.R_RadTextBox26.Size = New System.Drawing.Size(100, 20)
        Me.R_RadTextBox26.TabIndex = 1
        '
        'R_RadLabel30
        '
        Me.R_RadLabel30.AutoSize = False
        Me.R_RadLabel30.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel30.Location = New System.Drawing.Point(41, 9)
        Me.R_RadLabel30.Name = "R_RadLabel30"
        Me.R_RadLabel30.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel30.R_ResourceId = "_clblPIPrdct"
        Me.R_RadLabel30.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel30.TabIndex = 0
        Me.R_RadLabel30.Text = "_Product"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(523, 542)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.R_ConductorSource = Me.conHeader
        Me.btnAdd.R_ResourceId = "_cbtnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(76, 24)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "R_Add1"
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.Location = New System.Drawing.Point(605, 542)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.R_ConductorSource = Me.conHeader
        Me.btnEdit.R_ResourceId = "_cbtnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(76, 24)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "R_Edit1"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(687, 542)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.R_ConductorSource = Me.conHeader
        Me.btnDelete.R_ResourceId = "_cbtnDel"
        Me.btnDelete.Size = New System.Drawing.Size(76, 24)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "R_Delete1"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(1097, 542)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.R_ConductorSource = Me.conHeader
        Me.btnSave.R_ResourceId = "_cbtnSave"
        Me.btnSave.Size = New System.Drawing.Size(81, 24)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "R_Save1"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(1184, 542)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.R_ConductorSource = Me.conHeader
        Me.btnCancel.R_ResourceId = "_cbtnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 24)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "R_Cancel1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(769, 542)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.R_ConductorGridSource = Nothing
        Me.btnCopy.R_ConductorSource = Me.conHeader
        Me.btnCopy.R_DescriptionId = Nothing
        Me.btnCopy.R_EnableHASDATA = True
        Me.btnCopy.R_ResourceId = "_cbtnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(76, 24)
        Me.btnCopy.TabIndex = 9
        Me.btnCopy.Text = "_Copy"
        '
        'btnDeactivate
        '
        Me.btnDeactivate.Location = New System.Drawing.Point(851, 542)
        Me.btnDeactivate.Name = "btnDeactivate"
        Me.btnDeactivate.R_ConductorGridSource = Nothing
        Me.btnDeactivate.R_ConductorSource = Me.conHeader
        Me.btnDeactivate.R_DescriptionId = Nothing
        Me.btnDeactivate.R_EnableHASDATA = True
        Me.btnDeactivate.R_ResourceId = "_cbtnDeactive"
        Me.btnDeactivate.Size = New System.Drawing.Size(76, 24)
        Me.btnDeactivate.TabIndex = 10
        Me.btnDeactivate.Text = "_Deactivate"
        '
        'btnPopupPRMaster
        '
        Me.btnPopupPRMaster.Location = New System.Drawing.Point(933, 542)
        Me.btnPopupPRMaster.Name = "btnPopupPRMaster"
        Me.btnPopupPRMaster.R_ConductorGridSource = Nothing
        Me.btnPopupPRMaster.R_ConductorSource = Me.conHeader
        Me.btnPopupPRMaster.R_DescriptionId = Nothing
        Me.btnPopupPRMaster.R_EnableHASDATA = True
        Me.btnPopupPRMaster.R_ResourceId = "_cbtnPRMaster"
        Me.btnPopupPRMaster.R_Title = Nothing
        Me.btnPopupPRMaster.Size = New System.Drawing.Size(76, 24)
        Me.btnPopupPRMaster.TabIndex = 15
        Me.btnPopupPRMaster.Text = "_PRMaster"
        '
        'btnPopupSRMaster
        '
        Me.btnPopupSRMaster.Location = New System.Drawing.Point(1015, 542)
        Me.btnPopupSRMaster.Name = "btnPopupSRMaster"
        Me.btnPopupSRMaster.R_ConductorGridSource = Nothing
        Me.btnPopupSRMaster.R_ConductorSource = Me.conHeader
        Me.btnPopupSRMaster.R_DescriptionId = Nothing
        Me.btnPopupSRMaster.R_EnableHASDATA = True
        Me.btnPopupSRMaster.R_ResourceId = "_cbtnSRmaster"
        Me.btnPopupSRMaster.R_Title = Nothing
        Me.btnPopupSRMaster.Size = New System.Drawing.Size(76, 24)
        Me.btnPopupSRMaster.TabIndex = 16
        Me.btnPopupSRMaster.Text = "_SRMaster"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'panelButton
        '
        Me.panelButton.Controls.Add(Me.btnPopupTranslate)
        Me.panelButton.Controls.Add(Me.btnPopupImport)
        Me.panelButton.Controls.Add(Me.btnPopupPrint)
        Me.panelButton.Controls.Add(Me.btnPopupChanges)
        Me.panelButton.Location = New System.Drawing.Point(3, 530)
        Me.panelButton.Name = "panelButton"
        Me.panelButton.R_ConductorGridSource = Nothing
        Me.panelButton.R_ConductorSource = Nothing
        Me.panelButton.Size = New System.Drawing.Size(502, 43)
        Me.panelButton.TabIndex = 1
        '
        'bsconHeader
        '
        Me.bsconHeader.DataSource = GetType(GSM04300Front.GSM04300RegularServiceRef.GSM04300ConDTO)
        '
        'bsgvHeader
        '
        Me.bsgvHeader.DataSource = GetType(GSM04300Front.GSM04300RegularServiceRef.GSM04300GridHeaderDTO)
        '
        'R_RadTextBox1
        '
        Me.R_RadTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cLastRecalculateDate", True))
        Me.R_RadTextBox1.Enabled = False
        Me.R_RadTextBox1.Location = New System.Drawing.Point(425, 348)
        Me.R_RadTextBox1.Name = "R_RadTextBox1"
        Me.R_RadTextBox1.R_ConductorGridSource = Nothing
        Me.R_RadTextBox1.R_ConductorSource = Me.conHeader
        Me.R_RadTextBox1.R_UDT = Nothing
        Me.R_RadTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.R_RadTextBox1.TabIndex = 72
        '
        'R_RadLabel67
        '
        Me.R_RadLabel67.AutoSize = False
        Me.R_RadLabel67.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel67.Location = New System.Drawing.Point(319, 349)
        Me.R_RadLabel67.Name = "R_RadLabel67"
        Me.R_RadLabel67.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel67.R_ResourceId = "_LastRecalculate"
        Me.R_RadLabel67.Size = New System.Drawing.Size(100, 18)
        Me.R_RadLabel67.TabIndex = 73
        Me.R_RadLabel67.Text = "_LastRecalculate"
        '
        'R_RadTextBox2
        '
        Me.R_RadTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsconHeader, "cLastRecalculateBy", True))
        Me.R_RadTextBox2.Enabled = False
        Me.R_RadTextBox2.Location = New System.Drawing.Point(591, 348)
        Me.R_RadTextBox2.Name = "R_RadTextBox2"
        Me.R_RadTextBox2.R_ConductorGridSource = Nothing
        Me.R_RadTextBox2.R_ConductorSource = Me.conHeader
        Me.R_RadTextBox2.R_UDT = Nothing
        Me.R_RadTextBox2.Size = New System.Drawing.Size(100, 20)
        Me.R_RadTextBox2.TabIndex = 73
        '
        'R_RadLabel68
        '
        Me.R_RadLabel68.AutoSize = False
        Me.R_RadLabel68.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.R_RadLabel68.Location = New System.Drawing.Point(536, 349)
        Me.R_RadLabel68.Name = "R_RadLabel68"
        Me.R_RadLabel68.R_FontType = R_FrontEnd.R_FontTypeEnumeration.eFontType.eReguler
        Me.R_RadLabel68.R_ResourceId = "_By"
        Me.R_RadLabel68.Size = New System.Drawing.Size(49, 18)
        Me.R_RadLabel68.TabIndex = 74
        Me.R_RadLabel68.Text = "_By"
        '
        'GSM04300
        '
        Me.ClientSize = New System.Drawing.Size(1277, 575)
        Me.Controls.Add(Me.btnPopupSRMaster)
        Me.Controls.Add(Me.btnPopupPRMaster)
        Me.Controls.Add(Me.btnDeactivate)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.pvProductMaster)
        Me.Controls.Add(Me.R_RadGroupBox1)
        Me.Controls.Add(Me.panelButton)
        Me.Name = "GSM04300"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = " "
        CType(Me.R_RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox1.ResumeLayout(False)
        CType(Me.gvHeader.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.conHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPopupImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPopupPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPopupChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPopupTranslate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pvProductMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvProductMaster.ResumeLayout(False)
        Me.pvProductEntry.ResumeLayout(False)
        Me.pvProductEntry.PerformLayout()
        CType(Me.cbTaxable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPrchseUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpldPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastUpdtBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreatedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastUpdtTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreatedTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastUpdtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreatedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadCheckBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadCheckBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadCheckBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupDefTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupDefTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDefTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbDefTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMEYield, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConversion1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConversion2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupSCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupJrnGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSCatDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCatDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSCatCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCatCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJrnGrpDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJrnGrpCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrdctNameAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrdctName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLookupPrdct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrdctId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvProductInfo.ResumeLayout(False)
        Me.pvProductInfo.PerformLayout()
        CType(Me.R_RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.R_RadGroupBox2.ResumeLayout(False)
        Me.R_RadGroupBox2.PerformLayout()
        CType(Me.R_RadLabel66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadMaskedEditBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeactivate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPopupPRMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPopupSRMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelButton.ResumeLayout(False)
        CType(Me.bsconHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsgvHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadTextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_RadLabel68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
