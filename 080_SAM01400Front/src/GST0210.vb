' Declares the controls and binding sources of the GST0210 form, holds the relative path of the
' service endpoint it uses, and ties component cleanup into the form's disposal. The constructor
' must run InitializeComponent before any of the declared controls is used.
Imports R_Common
Imports R_FrontEnd
Imports Telerik.WinControls.UI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GST0210
    Inherits R_FrontEnd.R_FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rrcbMinimumPasswordLength As R_FrontEnd.R_RadCheckBox
    Friend WithEvents rrlNextPasswordChange As R_FrontEnd.R_RadLabel
    Friend WithEvents rrdtpNextPasswordChange As R_FrontEnd.R_RadDateTimePicker

    Friend WithEvents bsCompanyExceptionSecurityPolicy As System.Windows.Forms.BindingSource
    Friend WithEvents bsCompanyExceptionSecurityPolicyList As System.Windows.Forms.BindingSource
    Friend WithEvents R_RadLabel9 As R_FrontEnd.R_RadLabel
    Friend WithEvents rrddlCompany As R_FrontEnd.R_RadDropDownList

    Friend WithEvents bsCompany As System.Windows.Forms.BindingSource

    ''' <summary>
    ''' Relative path to the .svc endpoint, kept per instance rather than as a constant.
    ''' </summary>
    Private C_ServiceName As String = "SAM01400Service/GST0210Service/GST0210Service.svc"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer-owned components are released only on an explicit dispose; when disposing
        ' is False they are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's dispose runs in every case, after the components.
        MyBase.Dispose(disposing)
    End Sub

End Class
