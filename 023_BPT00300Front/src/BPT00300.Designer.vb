Imports R_FrontEnd

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BPT00300
    Inherits R_FrontEnd.R_FormBase

    Friend WithEvents conForm As R_Conductor
    Friend WithEvents bsForm As BindingSource
    Friend WithEvents bsGvDetail As BindingSource
    Friend WithEvents tlpHeader As TableLayoutPanel
    Friend WithEvents gvDetail As R_RadGridView
    Private components As System.ComponentModel.IContainer

    ''' <summary>Label resource id, bound field and format of each read-only box, row by row.</summary>
    Private Shared ReadOnly _Fields As String(,) = {
        {"_lblProperty", "_CPROPERTY_ID", ""}, {"_lblReferenceNo", "_CREFERENCE_NO", ""}, {"_lblReferenceDate", "_DREFERENCE_DATE", "d"},
        {"_lblTenant", "_CTENANT_NAME", ""}, {"_lblUnit", "_CUNIT_TYPE_NAME", ""}, {"_lblBuilding", "_CBUILDING_NAME", ""},
        {"_lblFloor", "_CFLOOR_NAME", ""}, {"_lblPICName", "_CPIC_NAME", ""}, {"_lblPhoneNo", "_CPHONE_NO", ""},
        {"_lblWorkingScheduleDate", "_DWORK_SCH_DATE_FROM", "d"}, {"_lblTo", "_DWORK_SCH_DATE_TO", "d"},
        {"_lblWorkingScheduleTime", "_DWORK_SCH_TIME_FROM", "t"}, {"_lblTo", "_DWORK_SCH_TIME_TO", "t"},
        {"_lblVendorName", "_CVENDOR_NAME", ""}, {"_lblVendorPIC", "_CVENDOR_PIC", ""}, {"_lblVendorPhoneNo", "_CVENDOR_PHONE_NO", ""},
        {"_lblTermCondition", "_CTERMCONDITION", ""}, {"_lblTransactionStatus", "_CTRANSACTION_STATUS_NAME", ""},
        {"_lblRealizationStatus", "_CWORKING_STATUS_NAME", ""}, {"_lblSubmittedBy", "_CSUBMITTED_NAME", ""}, {"_lblApprovedBy", "_CAPPROVED_BY_NAME", ""}}

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        bsForm = New BindingSource(components) With {.DataSource = GetType(BPT00300ServiceRef.BPT00300DTO)}
        bsGvDetail = New BindingSource(components) With {.DataSource = GetType(BPT00300ServiceRef.BPT00300CommonDTO)}
        conForm = New R_Conductor(components) With {.R_BindingSource = bsForm}
        tlpHeader = New TableLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .ColumnCount = 2}
        gvDetail = New R_RadGridView With {.Name = "gvDetail", .Dock = DockStyle.Fill, .ReadOnly = True, .R_GridType = R_eGridType.Navigator}
        SuspendLayout()
        For i As Integer = 0 To _Fields.GetLength(0) - 1
            Dim loBox As New R_RadTextBox With {.Name = "txt" & _Fields(i, 1), .ReadOnly = True, .Width = 300}
            loBox.DataBindings.Add("Text", bsForm, _Fields(i, 1), True, DataSourceUpdateMode.Never, "", _Fields(i, 2))
            tlpHeader.Controls.Add(New R_RadLabel With {.R_ResourceId = _Fields(i, 0), .Text = _Fields(i, 0), .AutoSize = True}, 0, i)
            tlpHeader.Controls.Add(loBox, 1, i)
        Next
        For Each lcColumn As String() In {({"_ISEQ_NO", "_NO"}), ({"_CWORK_ITEM_LIST", "_CITEM_LIST"}), ({"_IQTY", "_IQTY"}),
                                           ({"_CDESCRIPTION", "_CDESCRIPTION"}), ({"_CWORKING_STATUS_NAME", "_lblRealizationStatus"})}
            gvDetail.MasterTemplate.Columns.Add(New R_GridViewTextBoxColumn With {.Name = lcColumn(0), .FieldName = lcColumn(0), .HeaderText = lcColumn(0), .R_ResourceId = lcColumn(1)})
        Next
        gvDetail.MasterTemplate.AutoGenerateColumns = False
        gvDetail.MasterTemplate.DataSource = bsGvDetail
        Controls.Add(gvDetail)
        Controls.Add(tlpHeader)
        ClientSize = New Drawing.Size(800, 700)
        Name = "BPT00300"
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
