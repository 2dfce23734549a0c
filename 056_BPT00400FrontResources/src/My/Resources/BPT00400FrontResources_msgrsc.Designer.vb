Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class BPT00400FrontResources_msgrsc
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BPT00400FrontResources.BPT00400FrontResources_msgrsc", GetType(BPT00400FrontResources_msgrsc).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property _btnApprove() As String
            Get
                Return ResourceManager.GetString("_btnApprove", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _btnCancel() As String
            Get
                Return ResourceManager.GetString("_btnCancel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _btnPrint() As String
            Get
                Return ResourceManager.GetString("_btnPrint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _btnRedraft() As String
            Get
                Return ResourceManager.GetString("_btnRedraft", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _btnReject() As String
            Get
                Return ResourceManager.GetString("_btnReject", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _btnSubmit() As String
            Get
                Return ResourceManager.GetString("_btnSubmit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CDESCRIPTION() As String
            Get
                Return ResourceManager.GetString("_CDESCRIPTION", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CITEM_LIST() As String
            Get
                Return ResourceManager.GetString("_CITEM_LIST", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CPHONE_NO() As String
            Get
                Return ResourceManager.GetString("_CPHONE_NO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CPIC_NAME() As String
            Get
                Return ResourceManager.GetString("_CPIC_NAME", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CREFERENCE_DATE() As String
            Get
                Return ResourceManager.GetString("_CREFERENCE_DATE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CREFERENCE_NO() As String
            Get
                Return ResourceManager.GetString("_CREFERENCE_NO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CTENANT_ID() As String
            Get
                Return ResourceManager.GetString("_CTENANT_ID", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CTENANT_NAME() As String
            Get
                Return ResourceManager.GetString("_CTENANT_NAME", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CTRANSACTION_STATUS_NAME() As String
            Get
                Return ResourceManager.GetString("_CTRANSACTION_STATUS_NAME", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CUNIT_TYPE() As String
            Get
                Return ResourceManager.GetString("_CUNIT_TYPE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CWORK_ITEM_LIST() As String
            Get
                Return ResourceManager.GetString("_CWORK_ITEM_LIST", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CWORK_SCH_DATE_FROM() As String
            Get
                Return ResourceManager.GetString("_CWORK_SCH_DATE_FROM", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _CWORK_SCH_DATE_TO() As String
            Get
                Return ResourceManager.GetString("_CWORK_SCH_DATE_TO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _FitOutGoodsDetail() As String
            Get
                Return ResourceManager.GetString("_FitOutGoodsDetail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _FitOutGoodsList() As String
            Get
                Return ResourceManager.GetString("_FitOutGoodsList", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _IjinKeluarMasukBarangFit() As String
            Get
                Return ResourceManager.GetString("_IjinKeluarMasukBarangFit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _IjinKeluarMasukBarangReguler() As String
            Get
                Return ResourceManager.GetString("_IjinKeluarMasukBarangReguler", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _InOutGoodsDetail() As String
            Get
                Return ResourceManager.GetString("_InOutGoodsDetail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _InOutGoodsList() As String
            Get
                Return ResourceManager.GetString("_InOutGoodsList", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _IQTY() As String
            Get
                Return ResourceManager.GetString("_IQTY", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _ISEQ_NO() As String
            Get
                Return ResourceManager.GetString("_ISEQ_NO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblAcknowledgedBy() As String
            Get
                Return ResourceManager.GetString("_lblAcknowledgedBy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblApprovedBy() As String
            Get
                Return ResourceManager.GetString("_lblApprovedBy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblBuilding() As String
            Get
                Return ResourceManager.GetString("_lblBuilding", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblCompanyName() As String
            Get
                Return ResourceManager.GetString("_lblCompanyName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblDate() As String
            Get
                Return ResourceManager.GetString("_lblDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblEngineeringName() As String
            Get
                Return ResourceManager.GetString("_lblEngineeringName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblFitOutName() As String
            Get
                Return ResourceManager.GetString("_lblFitOutName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblFloor() As String
            Get
                Return ResourceManager.GetString("_lblFloor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblGMOfficeName() As String
            Get
                Return ResourceManager.GetString("_lblGMOfficeName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblName() As String
            Get
                Return ResourceManager.GetString("_lblName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblOvertimeDescription() As String
            Get
                Return ResourceManager.GetString("_lblOvertimeDescription", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblOvertimeFor() As String
            Get
                Return ResourceManager.GetString("_lblOvertimeFor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblPhoneNo() As String
            Get
                Return ResourceManager.GetString("_lblPhoneNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblPICName() As String
            Get
                Return ResourceManager.GetString("_lblPICName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblProperty() As String
            Get
                Return ResourceManager.GetString("_lblProperty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblRealizationStatus() As String
            Get
                Return ResourceManager.GetString("_lblRealizationStatus", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblReferenceDate() As String
            Get
                Return ResourceManager.GetString("_lblReferenceDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblReferenceNo() As String
            Get
                Return ResourceManager.GetString("_lblReferenceNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblScheduleDate() As String
            Get
                Return ResourceManager.GetString("_lblScheduleDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblScheduleTime() As String
            Get
                Return ResourceManager.GetString("_lblScheduleTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblSecurityName() As String
            Get
                Return ResourceManager.GetString("_lblSecurityName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblSubmittedBy() As String
            Get
                Return ResourceManager.GetString("_lblSubmittedBy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblSubmittedDate() As String
            Get
                Return ResourceManager.GetString("_lblSubmittedDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblSubmittedName() As String
            Get
                Return ResourceManager.GetString("_lblSubmittedName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblTenant() As String
            Get
                Return ResourceManager.GetString("_lblTenant", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblTermCondition() As String
            Get
                Return ResourceManager.GetString("_lblTermCondition", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblTo() As String
            Get
                Return ResourceManager.GetString("_lblTo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblTransactionStatus() As String
            Get
                Return ResourceManager.GetString("_lblTransactionStatus", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblUnit() As String
            Get
                Return ResourceManager.GetString("_lblUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblVendorName() As String
            Get
                Return ResourceManager.GetString("_lblVendorName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblVendorPhoneNo() As String
            Get
                Return ResourceManager.GetString("_lblVendorPhoneNo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblVendorPIC() As String
            Get
                Return ResourceManager.GetString("_lblVendorPIC", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblWorkingScheduleDate() As String
            Get
                Return ResourceManager.GetString("_lblWorkingScheduleDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblWorkingScheduleTime() As String
            Get
                Return ResourceManager.GetString("_lblWorkingScheduleTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblZone() As String
            Get
                Return ResourceManager.GetString("_lblZone", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lblZone1() As String
            Get
                Return ResourceManager.GetString("_lblZone1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lookupTenant() As String
            Get
                Return ResourceManager.GetString("_lookupTenant", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _lookupUnit() As String
            Get
                Return ResourceManager.GetString("_lookupUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _NO() As String
            Get
                Return ResourceManager.GetString("_NO", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _OvertimeRequesDetail() As String
            Get
                Return ResourceManager.GetString("_OvertimeRequesDetail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _OvertimeRequest() As String
            Get
                Return ResourceManager.GetString("_OvertimeRequest", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _OvertimeRequestList() As String
            Get
                Return ResourceManager.GetString("_OvertimeRequestList", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _pvDetail() As String
            Get
                Return ResourceManager.GetString("_pvDetail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _pvList() As String
            Get
                Return ResourceManager.GetString("_pvList", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _yesnoquestion() As String
            Get
                Return ResourceManager.GetString("_yesnoquestion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _yesnoquestion2() As String
            Get
                Return ResourceManager.GetString("_yesnoquestion2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _yesnoquestion3() As String
            Get
                Return ResourceManager.GetString("_yesnoquestion3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _yesnoquestion4() As String
            Get
                Return ResourceManager.GetString("_yesnoquestion4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS001() As String
            Get
                Return ResourceManager.GetString("PS001", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS002() As String
            Get
                Return ResourceManager.GetString("PS002", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS003() As String
            Get
                Return ResourceManager.GetString("PS003", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS004() As String
            Get
                Return ResourceManager.GetString("PS004", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS005() As String
            Get
                Return ResourceManager.GetString("PS005", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS006() As String
            Get
                Return ResourceManager.GetString("PS006", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS007() As String
            Get
                Return ResourceManager.GetString("PS007", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS008() As String
            Get
                Return ResourceManager.GetString("PS008", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS009() As String
            Get
                Return ResourceManager.GetString("PS009", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS010() As String
            Get
                Return ResourceManager.GetString("PS010", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS011() As String
            Get
                Return ResourceManager.GetString("PS011", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS012() As String
            Get
                Return ResourceManager.GetString("PS012", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS013() As String
            Get
                Return ResourceManager.GetString("PS013", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS014() As String
            Get
                Return ResourceManager.GetString("PS014", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS015() As String
            Get
                Return ResourceManager.GetString("PS015", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS016() As String
            Get
                Return ResourceManager.GetString("PS016", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS017() As String
            Get
                Return ResourceManager.GetString("PS017", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS0171() As String
            Get
                Return ResourceManager.GetString("PS0171", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PS018() As String
            Get
                Return ResourceManager.GetString("PS018", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
