Imports R_FrontEnd

Partial Class BPT00400
    Inherits R_FrontEnd.R_FormBase

    Friend WithEvents conForm As R_FrontEnd.R_Conductor
    Friend WithEvents bsForm As System.Windows.Forms.BindingSource
    Friend WithEvents conGridDetail As R_FrontEnd.R_ConductorGrid
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents bsGridHeader As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbUnit As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbPropertyDetail As System.Windows.Forms.BindingSource
    Friend WithEvents pv As R_FrontEnd.R_RadPageView
    Friend WithEvents pvList As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents gvList As R_FrontEnd.R_RadGridView
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents pvDetail As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents R_Cancel1 As R_FrontEnd.R_Cancel
    Friend WithEvents btnLookupTenant As R_FrontEnd.R_LookUp
    Friend WithEvents txtTenant As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnSave As R_FrontEnd.R_Save
    Friend WithEvents btnReject As R_FrontEnd.R_RadButton
    Friend WithEvents btnApprove As R_FrontEnd.R_RadButton
    Friend WithEvents btnPrint As R_FrontEnd.R_PopUp
    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents btnEdit As R_FrontEnd.R_Edit
    Friend WithEvents btnAdd As R_FrontEnd.R_Add
    Friend WithEvents R_RadTextBox18 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadTextBox19 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadTextBox13 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadTextBox14 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadTextBox11 As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadTextBox10 As R_FrontEnd.R_RadTextBox
    Friend WithEvents dtpWorkSchTimeFrom As R_FrontEnd.R_RadTimePicker
    Friend WithEvents dtpWorkSchDateFrom As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents txtTermCondition As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtTransactionStatus As R_FrontEnd.R_RadTextBox
    Friend WithEvents dtpReferenceDate As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents cmbUnit As R_FrontEnd.R_RadDropDownList
    Friend WithEvents txtReferenceNo As R_FrontEnd.R_RadTextBox
    Friend WithEvents cmbPropertyDetail As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel29 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel28 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel27 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel24 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel23 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel22 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel21 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel20 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel18 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel12 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel10 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel6 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsCmbOvertime As System.Windows.Forms.BindingSource
    Friend WithEvents cmbOvertime As R_FrontEnd.R_RadDropDownList
    Friend WithEvents txtOvertimeDesc As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel13 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtZone As R_FrontEnd.R_RadTextBox
End Class
