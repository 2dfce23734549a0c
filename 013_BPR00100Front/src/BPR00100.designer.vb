Partial Class BPR00100
    Inherits R_FrontEnd.R_FormBase

    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbeFormType As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbUnit As System.Windows.Forms.BindingSource
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel1 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel2 As R_FrontEnd.R_RadLabel
    Friend WithEvents dtpFrom As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents R_RadLabel3 As R_FrontEnd.R_RadLabel
    Friend WithEvents dtpTo As R_FrontEnd.R_RadDateTimePicker
    Friend WithEvents R_RadLabel4 As R_FrontEnd.R_RadLabel
    Friend WithEvents rbSummaryReport As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rbDetailReport As R_FrontEnd.R_RadRadioButton
    Friend WithEvents rbSelectedeForm As R_FrontEnd.R_RadRadioButton
    Friend WithEvents cbAlleForm As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbAllUnit As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cmbeFormType As R_FrontEnd.R_RadDropDownList
    Friend WithEvents cmbUnit As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel7 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbDraft As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbOpen As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbInprogress As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbApproved As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbClosed As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbRejected As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbCancelled As R_FrontEnd.R_RadCheckBox
    Friend WithEvents R_RadLabel8 As R_FrontEnd.R_RadLabel
    Friend WithEvents cbCompleted As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbOngoing As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbNew As R_FrontEnd.R_RadCheckBox
    Friend WithEvents txtSelectedeForm As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnlSelectedeForm As R_FrontEnd.R_LookUp
    Friend WithEvents btnPrint As R_FrontEnd.R_CrystalOptionButton
    Friend WithEvents pnlDetail As R_FrontEnd.R_RadPanel
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents cbAllRealStatus As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cbAllTrxStatus As R_FrontEnd.R_RadCheckBox
    Friend WithEvents pnlTrxStatus As R_FrontEnd.R_RadPanel
    Friend WithEvents rbUnit As R_FrontEnd.R_RadRadioButton
    Friend WithEvents btnlSelectedTenant As R_FrontEnd.R_LookUp
    Friend WithEvents txtTenant As R_FrontEnd.R_RadTextBox
    Friend WithEvents rbTenant As R_FrontEnd.R_RadRadioButton
    Friend WithEvents btnlSelectedUnit As R_FrontEnd.R_LookUp
    Friend WithEvents txtUnit As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnEmail As R_FrontEnd.R_RadButton
    Friend WithEvents ProgressBar1 As R_FrontEnd.R_RadProgressBar

End Class
