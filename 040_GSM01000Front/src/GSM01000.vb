' A Windows form built on R_FormBase that holds its controls, two service path constants, and the
' state for editing a GSM01000DTO record. The WithEvents fields hold check boxes, drop-down lists
' with binding sources, group boxes, text boxes, a pop-up and a button; once assigned, their
' events can be handled with Handles clauses. Private fields keep prior numbering and approval
' values and change flags, while goCurrent exposes the current record. The constructor builds the
' controls, and Dispose releases the component container before the base form.
Imports System.ComponentModel
Imports SELLAREL_LookUp
Imports R_Common
Imports R_FrontEnd
Imports GSM01000Front.GSM01000ServiceRef

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GSM01000
    Inherits R_FrontEnd.R_FormBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbShowTransCode As R_FrontEnd.R_RadCheckBox
    Friend WithEvents cmbDelPrefix As R_FrontEnd.R_RadDropDownList
    Friend WithEvents cmbDelLength As R_FrontEnd.R_RadDropDownList
    Friend WithEvents cmbDelPeriod As R_FrontEnd.R_RadDropDownList
    Friend WithEvents cmbDelTransCode As R_FrontEnd.R_RadDropDownList
    Friend WithEvents cmbDelDept As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel5 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsCmbDelPrefix As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbDelLength As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbDelPeriod As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbDelTransCode As System.Windows.Forms.BindingSource
    Friend WithEvents bsCmbDelDept As System.Windows.Forms.BindingSource
    Friend WithEvents gbApproval As R_FrontEnd.R_RadGroupBox
    Friend WithEvents R_RadLabel13 As R_FrontEnd.R_RadLabel
    Friend WithEvents R_RadLabel14 As R_FrontEnd.R_RadLabel
    Friend WithEvents btnDeptList As R_FrontEnd.R_PopUp
    Friend WithEvents R_RadLabel15 As R_FrontEnd.R_RadLabel
    Friend WithEvents txtUrl As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtAPI As R_FrontEnd.R_RadTextBox
    Friend WithEvents R_RadLabel16 As R_FrontEnd.R_RadLabel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grp1 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents grp2 As R_FrontEnd.R_RadGroupBox
    Friend WithEvents btnGenerate As R_FrontEnd.R_RadButton
    Friend WithEvents cmbProperty As R_FrontEnd.R_RadDropDownList
    Friend WithEvents R_RadLabel11 As R_FrontEnd.R_RadLabel
    Friend WithEvents bsCmbProperty As System.Windows.Forms.BindingSource

#Region "Constant and Variable Screen"

    'Const
    Private Const cServiceName As String = "GSM01000Service/GSM01000Service.svc"
    ''' <summary>
    ''' The streaming service path lives under the same GSM01000Service folder as cServiceName. Both
    ''' are relative paths with no host.
    ''' </summary>
    Private Const cServiceNameStream As String = "GSM01000Service/GSM01000StreamingService/GSM01000StreamingService.svc"

    'Variable
    Private lcUserId As String
    Private lcCompId As String
    Private lcLang As String
    Private iFlag As Boolean

    Private OrES As New GSM01000FrontResources.Resources_Dummy_Class
    ''' <summary>
    ''' Created eagerly, so this field is never Nothing right after construction.
    ''' </summary>
    Private _tempRecord As New GSM01000ServiceRef.GSM01000DTO()
    ''' <summary>
    ''' The numbering values are kept here as separate fields by type (Boolean, String, Integer),
    ''' not as a DTO.
    ''' </summary>
    Private lOldEnableIncrement As Boolean
    Private lOldByDepartmentIncremental As Boolean
    Private lOldTransactionMode As Boolean
    Private cOldPeriodMode As String
    Private iOldNumberLength As Integer
    Private cOldPrefix As String
    Private cOldSuffix As String
    Private lOldEnableApproval As Boolean
    Private lOldByDepartmentApproval As Boolean
    Private lOldThirdParty As Boolean
    Private cOldApprovalMode As String
    Private lFlagChangeNumbering As Boolean         'untuk numbering
    Private lFlagChangeApproval As Boolean          'untuk approval
#End Region
    ''' <summary>
    ''' Public and created at construction, so callers can read goCurrent before any record is
    ''' loaded without a null check.
    ''' </summary>
    Public goCurrent As GSM01000ServiceRef.GSM01000DTO = New GSM01000ServiceRef.GSM01000DTO()

    ''' <summary>
    ''' WithEvents fields stay Nothing until something assigns them, so InitializeComponent must run
    ''' before any control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True) and only if
        ' the container was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed on every path, whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub
End Class
