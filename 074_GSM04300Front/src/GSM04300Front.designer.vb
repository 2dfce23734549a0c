Imports R_FrontEnd

Partial Class GSM04300
    Inherits R_FrontEnd.R_FormBase

    Friend WithEvents R_RadGroupBox1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents gvHeader As R_FrontEnd.R_RadGridView
    Friend WithEvents btnPopupImport As R_FrontEnd.R_PopUp
    Friend WithEvents btnPopupPrint As R_FrontEnd.R_PopUp
    Friend WithEvents btnPopupChanges As R_FrontEnd.R_PopUp
    Friend WithEvents btnPopupTranslate As R_FrontEnd.R_PopUp
    Friend WithEvents pvProductMaster As R_FrontEnd.R_RadPageView
    Friend WithEvents btnAdd As R_FrontEnd.R_Add
    Friend WithEvents btnEdit As R_FrontEnd.R_Edit
    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents btnSave As R_FrontEnd.R_Save
    Friend WithEvents btnCancel As R_FrontEnd.R_Cancel
    Friend WithEvents pvProductEntry As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents pvProductInfo As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents conHeader As R_FrontEnd.R_Conductor
    Friend WithEvents bsgvHeader As System.Windows.Forms.BindingSource
    Friend WithEvents bsconHeader As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtPrdctName As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookupPrdct As R_FrontEnd.R_LookUp
    Friend WithEvents txtPrdctId As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel13 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel12 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel10 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtPrdctNameAlias As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnLookupSCategory As R_FrontEnd.R_LookUp
    Friend WithEvents btnLookupCategory As R_FrontEnd.R_LookUp
    Friend WithEvents btnLookupJrnGrp As R_FrontEnd.R_LookUp
    Friend WithEvents txtSCatDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCatDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtSCatCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtCatCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtJrnGrpDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtJrnGrpCode As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUnit1 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtConversion1 As R_FrontEnd.R_RadMaskedEditBox
    Friend WithEvents txtUnit2 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtConversion2 As R_FrontEnd.R_RadMaskedEditBox
    Friend WithEvents R_RadTextBox11 As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtUnit3 As R_FrontEnd.R_RadTextBox

End Class
