Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class GSM04300FrontResources_msgrsc
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("GSM04300FrontResources.GSM04300FrontResources_msgrsc", GetType(GSM04300FrontResources_msgrsc).Assembly)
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
        
        Friend Shared ReadOnly Property _By() As String
            Get
                Return ResourceManager.GetString("_By", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbActive() As String
            Get
                Return ResourceManager.GetString("_cbActive", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbBuy() As String
            Get
                Return ResourceManager.GetString("_cbBuy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbGrpByCat() As String
            Get
                Return ResourceManager.GetString("_cbGrpByCat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbIn() As String
            Get
                Return ResourceManager.GetString("_cbIn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbJrnGrp() As String
            Get
                Return ResourceManager.GetString("_cbJrnGrp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbOut() As String
            Get
                Return ResourceManager.GetString("_cbOut", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbPrintInacPrdct() As String
            Get
                Return ResourceManager.GetString("_cbPrintInacPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnActive() As String
            Get
                Return ResourceManager.GetString("_cbtnActive", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnAdd() As String
            Get
                Return ResourceManager.GetString("_cbtnAdd", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnCancel() As String
            Get
                Return ResourceManager.GetString("_cbtnCancel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnChanges() As String
            Get
                Return ResourceManager.GetString("_cbtnChanges", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnCopy() As String
            Get
                Return ResourceManager.GetString("_cbtnCopy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnDeactive() As String
            Get
                Return ResourceManager.GetString("_cbtnDeactive", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnDel() As String
            Get
                Return ResourceManager.GetString("_cbtnDel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnEdit() As String
            Get
                Return ResourceManager.GetString("_cbtnEdit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnImCancel() As String
            Get
                Return ResourceManager.GetString("_cbtnImCancel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnImImport() As String
            Get
                Return ResourceManager.GetString("_cbtnImImport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnImport() As String
            Get
                Return ResourceManager.GetString("_cbtnImport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnImProcss() As String
            Get
                Return ResourceManager.GetString("_cbtnImProcss", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cBtnPrint() As String
            Get
                Return ResourceManager.GetString("_cBtnPrint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnPRMaster() As String
            Get
                Return ResourceManager.GetString("_cbtnPRMaster", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnPrProcess() As String
            Get
                Return ResourceManager.GetString("_cbtnPrProcess", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnSave() As String
            Get
                Return ResourceManager.GetString("_cbtnSave", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnSRmaster() As String
            Get
                Return ResourceManager.GetString("_cbtnSRmaster", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnSrProcess() As String
            Get
                Return ResourceManager.GetString("_cbtnSrProcess", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cBtnTrans() As String
            Get
                Return ResourceManager.GetString("_cBtnTrans", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbtnUpldPhoto() As String
            Get
                Return ResourceManager.GetString("_cbtnUpldPhoto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cbWithUnitRepCost() As String
            Get
                Return ResourceManager.GetString("_cbWithUnitRepCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgbImDatToBeImp() As String
            Get
                Return ResourceManager.GetString("_cgbImDatToBeImp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgbInfo() As String
            Get
                Return ResourceManager.GetString("_cgbInfo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgbPrAddToPRMas() As String
            Get
                Return ResourceManager.GetString("_cgbPrAddToPRMas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgbSrAddToPRMas() As String
            Get
                Return ResourceManager.GetString("_cgbSrAddToPRMas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgvImCat() As String
            Get
                Return ResourceManager.GetString("_cgvImCat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgvImJrnGrp() As String
            Get
                Return ResourceManager.GetString("_cgvImJrnGrp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgvImPrdctId() As String
            Get
                Return ResourceManager.GetString("_cgvImPrdctId", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgvImPrdctNm() As String
            Get
                Return ResourceManager.GetString("_cgvImPrdctNm", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgvImSubCat() As String
            Get
                Return ResourceManager.GetString("_cgvImSubCat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgvImUnit1() As String
            Get
                Return ResourceManager.GetString("_cgvImUnit1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgvPrdctId() As String
            Get
                Return ResourceManager.GetString("_cgvPrdctId", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cgvPrdctName() As String
            Get
                Return ResourceManager.GetString("_cgvPrdctName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblAlias() As String
            Get
                Return ResourceManager.GetString("_clblAlias", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblAmount() As String
            Get
                Return ResourceManager.GetString("_clblAmount", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblAvailInFut() As String
            Get
                Return ResourceManager.GetString("_clblAvailInFut", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblBegPrdct() As String
            Get
                Return ResourceManager.GetString("_clblBegPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblCat() As String
            Get
                Return ResourceManager.GetString("_clblCat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblCatDesc() As String
            Get
                Return ResourceManager.GetString("_clblCatDesc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblCreated() As String
            Get
                Return ResourceManager.GetString("_clblCreated", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblDate() As String
            Get
                Return ResourceManager.GetString("_clblDate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblDefTax1() As String
            Get
                Return ResourceManager.GetString("_clblDefTax1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblDefTax2() As String
            Get
                Return ResourceManager.GetString("_clblDefTax2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblEndPrdct() As String
            Get
                Return ResourceManager.GetString("_clblEndPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblImFileNm() As String
            Get
                Return ResourceManager.GetString("_clblImFileNm", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblIncom() As String
            Get
                Return ResourceManager.GetString("_clblIncom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblJrnGrp() As String
            Get
                Return ResourceManager.GetString("_clblJrnGrp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblJrnGrpDesc() As String
            Get
                Return ResourceManager.GetString("_clblJrnGrpDesc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblLastAct() As String
            Get
                Return ResourceManager.GetString("_clblLastAct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblLastUpdtd() As String
            Get
                Return ResourceManager.GetString("_clblLastUpdtd", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblLeadTime() As String
            Get
                Return ResourceManager.GetString("_clblLeadTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblMaxStock() As String
            Get
                Return ResourceManager.GetString("_clblMaxStock", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblMinStock() As String
            Get
                Return ResourceManager.GetString("_clblMinStock", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblOnHand() As String
            Get
                Return ResourceManager.GetString("_clblOnHand", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblOrder() As String
            Get
                Return ResourceManager.GetString("_clblOrder", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblOutgoing() As String
            Get
                Return ResourceManager.GetString("_clblOutgoing", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPic() As String
            Get
                Return ResourceManager.GetString("_clblPic", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPIPrdct() As String
            Get
                Return ResourceManager.GetString("_clblPIPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPrdct() As String
            Get
                Return ResourceManager.GetString("_clblPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPrDept() As String
            Get
                Return ResourceManager.GetString("_clblPrDept", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPrein() As String
            Get
                Return ResourceManager.GetString("_clblPrein", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPreout() As String
            Get
                Return ResourceManager.GetString("_clblPreout", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPrPrdct() As String
            Get
                Return ResourceManager.GetString("_clblPrPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPrReqMaster() As String
            Get
                Return ResourceManager.GetString("_clblPrReqMaster", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblPurchseUnit() As String
            Get
                Return ResourceManager.GetString("_clblPurchseUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblRecUnit() As String
            Get
                Return ResourceManager.GetString("_clblRecUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblReorderLvl() As String
            Get
                Return ResourceManager.GetString("_clblReorderLvl", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblRepCost() As String
            Get
                Return ResourceManager.GetString("_clblRepCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblRepType() As String
            Get
                Return ResourceManager.GetString("_clblRepType", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblRsrve() As String
            Get
                Return ResourceManager.GetString("_clblRsrve", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblSortBy() As String
            Get
                Return ResourceManager.GetString("_clblSortBy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblSrDept() As String
            Get
                Return ResourceManager.GetString("_clblSrDept", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblSrPrdct() As String
            Get
                Return ResourceManager.GetString("_clblSrPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblSrReqMaster() As String
            Get
                Return ResourceManager.GetString("_clblSrReqMaster", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblStockTakeUnit() As String
            Get
                Return ResourceManager.GetString("_clblStockTakeUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblSubCat() As String
            Get
                Return ResourceManager.GetString("_clblSubCat", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblSubCatDesc() As String
            Get
                Return ResourceManager.GetString("_clblSubCatDesc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblTaxable() As String
            Get
                Return ResourceManager.GetString("_clblTaxable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblUnit() As String
            Get
                Return ResourceManager.GetString("_clblUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblUpc() As String
            Get
                Return ResourceManager.GetString("_clblUpc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _clblValonHand() As String
            Get
                Return ResourceManager.GetString("_clblValonHand", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cllbYield() As String
            Get
                Return ResourceManager.GetString("_cllbYield", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _complete() As String
            Get
                Return ResourceManager.GetString("_complete", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _confirmation() As String
            Get
                Return ResourceManager.GetString("_confirmation", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _confirmation1() As String
            Get
                Return ResourceManager.GetString("_confirmation1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cPRMaster() As String
            Get
                Return ResourceManager.GetString("_cPRMaster", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _crbPrdctCard() As String
            Get
                Return ResourceManager.GetString("_crbPrdctCard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _crbPrdctCode() As String
            Get
                Return ResourceManager.GetString("_crbPrdctCode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _crbPrdctDesc() As String
            Get
                Return ResourceManager.GetString("_crbPrdctDesc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _crbPrdctList() As String
            Get
                Return ResourceManager.GetString("_crbPrdctList", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cSRMaster() As String
            Get
                Return ResourceManager.GetString("_cSRMaster", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _cTitleImport() As String
            Get
                Return ResourceManager.GetString("_cTitleImport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _gbPrdctMasterList() As String
            Get
                Return ResourceManager.GetString("_gbPrdctMasterList", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LastRecalculate() As String
            Get
                Return ResourceManager.GetString("_LastRecalculate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LookupCategory() As String
            Get
                Return ResourceManager.GetString("_LookupCategory", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LookupDefTax() As String
            Get
                Return ResourceManager.GetString("_LookupDefTax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LookupDept() As String
            Get
                Return ResourceManager.GetString("_LookupDept", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LookupJrnGrp() As String
            Get
                Return ResourceManager.GetString("_LookupJrnGrp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LookupPrdct() As String
            Get
                Return ResourceManager.GetString("_LookupPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LookupReqMast() As String
            Get
                Return ResourceManager.GetString("_LookupReqMast", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _LookupSubCategory() As String
            Get
                Return ResourceManager.GetString("_LookupSubCategory", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _message() As String
            Get
                Return ResourceManager.GetString("_message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _PuChanges() As String
            Get
                Return ResourceManager.GetString("_PuChanges", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _PuPrint() As String
            Get
                Return ResourceManager.GetString("_PuPrint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _PuTranslate() As String
            Get
                Return ResourceManager.GetString("_PuTranslate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rAvailInFuture() As String
            Get
                Return ResourceManager.GetString("_rAvailInFuture", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rBuy() As String
            Get
                Return ResourceManager.GetString("_rBuy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rCategory() As String
            Get
                Return ResourceManager.GetString("_rCategory", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rCode() As String
            Get
                Return ResourceManager.GetString("_rCode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _REmpName() As String
            Get
                Return ResourceManager.GetString("_REmpName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rIn() As String
            Get
                Return ResourceManager.GetString("_rIn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rIncoming() As String
            Get
                Return ResourceManager.GetString("_rIncoming", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rLeadTime() As String
            Get
                Return ResourceManager.GetString("_rLeadTime", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListCategory() As String
            Get
                Return ResourceManager.GetString("_rListCategory", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListCode() As String
            Get
                Return ResourceManager.GetString("_rListCode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListCon1() As String
            Get
                Return ResourceManager.GetString("_rListCon1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListCon2() As String
            Get
                Return ResourceManager.GetString("_rListCon2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListPrdctId() As String
            Get
                Return ResourceManager.GetString("_rListPrdctId", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListPrdctName() As String
            Get
                Return ResourceManager.GetString("_rListPrdctName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListPrdctNmAlias() As String
            Get
                Return ResourceManager.GetString("_rListPrdctNmAlias", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListRepCost() As String
            Get
                Return ResourceManager.GetString("_rListRepCost", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListSortBy() As String
            Get
                Return ResourceManager.GetString("_rListSortBy", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListTo() As String
            Get
                Return ResourceManager.GetString("_rListTo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListUn1() As String
            Get
                Return ResourceManager.GetString("_rListUn1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListUn2() As String
            Get
                Return ResourceManager.GetString("_rListUn2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rListUn3() As String
            Get
                Return ResourceManager.GetString("_rListUn3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rMaxQty() As String
            Get
                Return ResourceManager.GetString("_rMaxQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rMinQty() As String
            Get
                Return ResourceManager.GetString("_rMinQty", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rOnhand() As String
            Get
                Return ResourceManager.GetString("_rOnhand", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rOrder() As String
            Get
                Return ResourceManager.GetString("_rOrder", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rOut() As String
            Get
                Return ResourceManager.GetString("_rOut", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rOutgoing() As String
            Get
                Return ResourceManager.GetString("_rOutgoing", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rPrchseUnit() As String
            Get
                Return ResourceManager.GetString("_rPrchseUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rPrdct() As String
            Get
                Return ResourceManager.GetString("_rPrdct", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rPreIn() As String
            Get
                Return ResourceManager.GetString("_rPreIn", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rPreOut() As String
            Get
                Return ResourceManager.GetString("_rPreOut", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rRecipeUnit() As String
            Get
                Return ResourceManager.GetString("_rRecipeUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rReserve() As String
            Get
                Return ResourceManager.GetString("_rReserve", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rStockTakeUnit() As String
            Get
                Return ResourceManager.GetString("_rStockTakeUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rSubCategory() As String
            Get
                Return ResourceManager.GetString("_rSubCategory", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rTax1() As String
            Get
                Return ResourceManager.GetString("_rTax1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rTax2() As String
            Get
                Return ResourceManager.GetString("_rTax2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rTo() As String
            Get
                Return ResourceManager.GetString("_rTo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rUnit() As String
            Get
                Return ResourceManager.GetString("_rUnit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property _rUpc() As String
            Get
                Return ResourceManager.GetString("_rUpc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property clblDay() As String
            Get
                Return ResourceManager.GetString("clblDay", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property clblIssue() As String
            Get
                Return ResourceManager.GetString("clblIssue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property clblMovement() As String
            Get
                Return ResourceManager.GetString("clblMovement", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property clblPurchase() As String
            Get
                Return ResourceManager.GetString("clblPurchase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property clblReceipt() As String
            Get
                Return ResourceManager.GetString("clblReceipt", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property clblStockTake() As String
            Get
                Return ResourceManager.GetString("clblStockTake", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Print() As String
            Get
                Return ResourceManager.GetString("Print", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Print1() As String
            Get
                Return ResourceManager.GetString("Print1", resourceCulture)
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
        
        Friend Shared ReadOnly Property PSPRODUCTID() As String
            Get
                Return ResourceManager.GetString("PSPRODUCTID", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportProductCard() As String
            Get
                Return ResourceManager.GetString("ReportProductCard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportProductList() As String
            Get
                Return ResourceManager.GetString("ReportProductList", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
