<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class GSM00100
    Inherits R_FrontEnd.R_FormBase

    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The SMTP list (gvSMTP on bsGrid) drives the detail conductor conDetail (bsDetail); the boxes
    ''' bind to GSM00100DTO's fields, the lookup panel returns bsGrid's current row.
    ''' </summary>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        bsGrid = New BindingSource(components) With {.DataSource = GetType(GSM00100ServiceRef.GSM00100DTO)}
        bsDetail = New BindingSource(components) With {.DataSource = GetType(GSM00100ServiceRef.GSM00100DTO)}
        conDetail = New R_FrontEnd.R_Conductor(components) With {.R_BindingSource = bsDetail, .R_IsHeader = True}
        errProvider = New R_FrontEnd.R_ErrorProvider(components) With {.R_ConductorSource = conDetail}
        gvSMTP = New R_FrontEnd.R_RadGridView(components) With {.Name = "gvSMTP", .Dock = DockStyle.Top, .Height = 180, .R_ConductorSource = conDetail,
                                                                 .R_GridType = R_FrontEnd.R_eGridType.R_Conventional, .ReadOnly = True}
        gvSMTP.MasterTemplate.AutoGenerateColumns = False
        For Each lcField In {"_CSMTP_ID", "_CSMTP_SERVER", "_CSMTP_PORT", "_CGENERAL_EMAIL_ADDRESS"}
            gvSMTP.MasterTemplate.Columns.Add(New R_FrontEnd.R_GridViewTextBoxColumn With {.Name = lcField, .FieldName = lcField, .R_ResourceId = lcField, .Width = 150})
        Next
        gvSMTP.MasterTemplate.DataSource = bsGrid

        pnlDetail = New Panel With {.Dock = DockStyle.Fill}
        Dim liTop As Integer = 8
        For Each loPair In {("_CSMTP_ID", "txtSMTPId"), ("_CSMTP_SERVER", "txtServer"), ("_CSMTP_PORT", "txtPort"), ("_CGENERAL_EMAIL_ADDRESS", "txtEmail"),
                            ("_CSMTP_CREDENTIAL_USER", "txtUser"), ("_CSMTP_CREDENTIAL_PASSWORD", "txtPassword")}
            Dim loBox As New R_FrontEnd.R_RadTextBox With {.Name = loPair.Item2, .Left = 160, .Top = liTop, .Width = 240, .R_ConductorSource = conDetail,
                                                           .R_EnableADD = True, .R_EnableEDIT = loPair.Item1 <> "_CSMTP_ID"}
            loBox.DataBindings.Add(New Binding("Text", bsDetail, loPair.Item1, True))
            pnlDetail.Controls.Add(New R_FrontEnd.R_RadLabel With {.R_ResourceId = loPair.Item1, .Left = 8, .Top = liTop, .Width = 150})
            pnlDetail.Controls.Add(loBox)
            liTop += 28
        Next
        txtSMTPId = CType(pnlDetail.Controls("txtSMTPId"), R_FrontEnd.R_RadTextBox)
        txtServer = CType(pnlDetail.Controls("txtServer"), R_FrontEnd.R_RadTextBox)
        txtPort = CType(pnlDetail.Controls("txtPort"), R_FrontEnd.R_RadTextBox)
        txtEmail = CType(pnlDetail.Controls("txtEmail"), R_FrontEnd.R_RadTextBox)
        chkSSL = New R_FrontEnd.R_RadCheckBox With {.Name = "chkSSL", .R_ResourceId = "_LSUPPORT_SSL", .Left = 160, .Top = liTop, .R_ConductorSource = conDetail,
                                                   .R_EnableADD = True, .R_EnableEDIT = True}
        chkSSL.DataBindings.Add(New Binding("Checked", bsDetail, "_LSUPPORT_SSL", True))
        pnlDetail.Controls.Add(chkSSL)
        liTop += 32

        btnAdd = New R_FrontEnd.R_Add With {.Name = "btnAdd", .R_ConductorSource = conDetail, .Left = 8, .Top = liTop}
        btnEdit = New R_FrontEnd.R_Edit With {.Name = "btnEdit", .R_ConductorSource = conDetail, .Left = 88, .Top = liTop}
        btnDelete = New R_FrontEnd.R_Delete With {.Name = "btnDelete", .R_ConductorSource = conDetail, .Left = 168, .Top = liTop}
        btnSave = New R_FrontEnd.R_Save With {.Name = "btnSave", .R_ConductorSource = conDetail, .Left = 248, .Top = liTop}
        btnCancel = New R_FrontEnd.R_Cancel With {.Name = "btnCancel", .R_ConductorSource = conDetail, .Left = 328, .Top = liTop}
        pnlDetail.Controls.AddRange({btnAdd, btnEdit, btnDelete, btnSave, btnCancel})
        liTop += 36
        txtTestTo = New R_FrontEnd.R_RadTextBox With {.Name = "txtTestTo", .Left = 160, .Top = liTop, .Width = 240}
        btnTestSend = New R_FrontEnd.R_RadButton With {.Name = "btnTestSend", .R_ResourceId = "_TestSend", .Left = 408, .Top = liTop, .Width = 100}
        pnlDetail.Controls.AddRange({New R_FrontEnd.R_RadLabel With {.R_ResourceId = "_TestTo", .Left = 8, .Top = liTop, .Width = 150}, txtTestTo, btnTestSend})

        pnlLookup = New R_FrontEnd.R_ReturnLookUpAndFind With {.Name = "pnlLookup", .Dock = DockStyle.Bottom, .Height = 32, .R_BindingSource = bsGrid, .Visible = False}
        Controls.Add(pnlDetail)
        Controls.Add(gvSMTP)
        Controls.Add(pnlLookup)
        ClientSize = New Drawing.Size(640, 520)
        Name = "GSM00100"
    End Sub

    Friend WithEvents gvSMTP As R_FrontEnd.R_RadGridView
    Friend WithEvents conDetail As R_FrontEnd.R_Conductor
    Friend WithEvents bsGrid As BindingSource
    Friend WithEvents bsDetail As BindingSource
    Friend WithEvents errProvider As R_FrontEnd.R_ErrorProvider
    Friend WithEvents pnlDetail As Panel
    Friend WithEvents txtSMTPId As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtServer As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtPort As R_FrontEnd.R_RadTextBox
    Friend WithEvents txtEmail As R_FrontEnd.R_RadTextBox
    Friend WithEvents chkSSL As R_FrontEnd.R_RadCheckBox
    Friend WithEvents btnAdd As R_FrontEnd.R_Add
    Friend WithEvents btnEdit As R_FrontEnd.R_Edit
    Friend WithEvents btnDelete As R_FrontEnd.R_Delete
    Friend WithEvents btnSave As R_FrontEnd.R_Save
    Friend WithEvents btnCancel As R_FrontEnd.R_Cancel
    Friend WithEvents txtTestTo As R_FrontEnd.R_RadTextBox
    Friend WithEvents btnTestSend As R_FrontEnd.R_RadButton
    Friend WithEvents pnlLookup As R_FrontEnd.R_ReturnLookUpAndFind
End Class
