' Handles the events of the GSM04300 form, which edits product records. Lookup buttons follow a
' two-step pattern: a Before_Open_Form handler picks the lookup form and builds its parameter DTO,
' and the matching Return_LookUp handler copies the chosen code and description back into the text
' boxes. Leaving the product id box calls the regular service for product defaults, which it
' writes into the record bound to bsconHeader, and calls a lookup gateway for the localized
' product name. Popup buttons open import, changes, translate, GSM043003, GSM043002 and print
' forms, several of them keyed by the company and the current bsgvHeader row. Each handler gathers
' errors into an R_Exception and throws them only after its Try block ends.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports GSM04300Common
Imports GSM04300Front.GSM04300RegularServiceRef
Imports RHAPSODY_LookUp
Imports ClientHelper

Partial Public Class GSM04300
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Copies the product picked in the lookup into the id and name boxes, then runs the same
    ''' follow-up checks as typing an id. A Nothing return, as when the lookup is closed without a
    ''' choice, leaves the boxes unchanged.
    ''' </summary>
    Private Sub btnLookupPrdct_R_Return_LookUp(poReturnObject As Object) Handles btnLookupPrdct.R_Return_LookUp
        Dim loException As New R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                Dim loICL50DTO As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.ICL00050DTO

                ' A direct cast, so a return object of any other type throws here and is collected
                ' below instead of filling the boxes.
                loICL50DTO = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.ICL00050DTO)

                ' Only the id is trimmed, so padded codes from the lookup do not break later
                ' comparisons; the name is kept as returned.
                txtPrdctId.Text = loICL50DTO.cProductId.Trim
                txtPrdctName.Text = loICL50DTO.cProductName

                loICL50DTO = Nothing

                ' Runs after both boxes are filled because both checks read the new id from
                ' txtPrdctId.Text.
                CheckEnabledPrdctName(txtPrdctId.Text)
                CheckJournalGroup(txtPrdctId.Text)

            End If
        Catch ex As Exception
            loException.Add(ex)
        End Try
        ' Throws only if something was collected; with no errors this call does nothing and the
        ' handler returns quietly.
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Validates a typed product id when focus leaves the box. It fetches the product defaults from
    ''' the regular service, checks the product name through the lookup gateway, and sets the
    ''' enabled state of the name, photo and UPC controls. An empty or whitespace id clears the name
    ''' and its error and skips both service calls.
    ''' </summary>
    Private Sub txtPrdctId_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPrdctId.LostFocus
        Dim loClient As GSM04300RegularServiceClient
        Dim loResult As GSM04300DTO
        ' The client is created before the Try, so the Finally block can always reach it and close
        ' a channel that is still open after any failure.
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(e_ServiceClientType.e_IRegularService, cRegularService)
        loResult = New GSM04300DTO

        Dim loException As New R_Exception
        Dim loGSM04300Dto As GSM04300DTO = New GSM04300DTO
        Dim loICL00050Desc As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.ICL00050DescDTO = New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.ICL00050DescDTO
        Dim loHotelPubDTO As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO = New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.HOTEL_PUB_DTO

        Try
            If String.IsNullOrWhiteSpace(txtPrdctId.Text) = False Then


                With loGSM04300Dto
                    .cCompanyId = R_GlobalVar.CompId
                    .cProductId = txtPrdctId.Text
                End With

                ' The DTO carries only company and product id, which is all the service needs to
                ' look up the stored defaults for that product.
                loResult = loClient.PrdctIdLostFocus(loGSM04300Dto)
                loClient.Close()

                ' Runs after the service call but before its result is applied, and whether or not
                ' that result is Nothing.
                CheckJournalGroup(txtPrdctId.Text)

                If Not loResult Is Nothing Then
                    Dim loExistGSM04300Dto As GSM04300ConDTO

                    ' Writes straight into the record the header conductor is editing, so UPC,
                    ' photo, units and conversion factors appear on the form without a reload. The
                    ' service names nConvFactor1 and nConvFactor2 map onto nConvFact1 and
                    ' nConvFact2 here.
                    loExistGSM04300Dto = CType(bsconHeader.DataSource, GSM04300ConDTO)
                    loExistGSM04300Dto.cUpc = loResult.cUpc

                    loExistGSM04300Dto.oPhoto = loResult.oPhoto

                    loExistGSM04300Dto.cUnit1 = loResult.cUnit1
                    loExistGSM04300Dto.cUnit2 = loResult.cUnit2
                    loExistGSM04300Dto.cUnit3 = loResult.cUnit3
                    loExistGSM04300Dto.nConvFact1 = loResult.nConvFactor1
                    loExistGSM04300Dto.nConvFact2 = loResult.nConvFactor2
                    loExistGSM04300Dto.iPurchaseUnit = loResult.iPurchaseUnit

                    ' Drops only the local reference; the bound record keeps the values copied
                    ' above.
                    loExistGSM04300Dto = Nothing
                End If

                ' The sender flag chooses which lookup the gateway runs, and the two-letter UI
                ' language asks for the name in the user's language. For example, an English UI
                ' sends "en".
                With loHotelPubDTO
                    ._cLookUpSenderFlag = "ICL00050"
                    ._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
                    ._cProductId = txtPrdctId.Text
                End With

                ' A second, separate round trip to the gateway. Its result alone decides the name
                ' text and the error shown beside it, whatever the regular service returned.
                loICL00050Desc = (New HOTEL_PubServiceGateway).LookUpProductTableDesc(loHotelPubDTO)

                If Not loICL00050Desc Is Nothing Then
                    ' A description that comes back with a blank name means the id was not found.
                    ' The name is cleared and a localized error is shown instead of leaving the
                    ' old name in the box.
                    If String.IsNullOrWhiteSpace(loICL00050Desc.cProductName) Then
                        txtPrdctName.Text = ""
                        'Product Id is Not Found
                        errProvider.SetError(txtPrdctName, R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                    "PSPRODUCTID",
                                                                    Nothing, ""))

                    Else
                        txtPrdctName.Text = loICL00050Desc.cProductName
                        errProvider.SetError(txtPrdctName, "")
                    End If
                Else
                    txtPrdctName.Text = ""
                    errProvider.SetError(txtPrdctName, "")
                End If


            Else
                txtPrdctName.Text = ""
                errProvider.SetError(txtPrdctName, "")
            End If

            ' VAR_ENABLE is read only after CheckEnabledPrdctName has run for the current id.
            ' Whatever state that call leaves is applied to all three controls, including on the
            ' empty-id path.
            CheckEnabledPrdctName(txtPrdctId.Text)
            txtPrdctName.Enabled = VAR_ENABLE

            btnUpldPhoto.Enabled = VAR_ENABLE

            txtUpc.Enabled = VAR_ENABLE

            ' The client is also closed just after the service call; this second close and the one
            ' in Finally both cover paths where an exception left the channel open.
            loClient.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If Not loClient Is Nothing Then
                ' Skips Close when the channel is already closed, which is the usual case after a
                ' successful run.
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loException.Haserror = True Then
            loException.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the journal group lookup, filtered to the current company, a fixed group type and
    ''' the UI language.
    ''' </summary>
    Private Sub btnLookupJrnGrp_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupJrnGrp.R_Before_Open_Form
        Dim loGSL02000 As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO = New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim loEx As R_Exception

        loEx = New R_Exception

        Try
            ' A new lookup form is created for each open, so no choice from an earlier open
            ' carries over.
            poTargetForm = New RHAPSODY_LookUp.LookUpForm
            btnLookupJrnGrp.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                "_LookupJrnGrp", Nothing, "")
            With loGSL02000
                ._cLookUpSenderFlag = "GSL02000"
                ._cCompanyId = R_GlobalVar.CompId
                ._cJrngrpType = "3"
                ._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
            End With

            poParameter = loGSL02000
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Copies the chosen journal group code, trimmed, and its name. A Nothing return keeps the
    ''' current values.
    ''' </summary>
    Private Sub btnLookupJrnGrp_R_Return_LookUp(poReturnObject As Object) Handles btnLookupJrnGrp.R_Return_LookUp
        Dim loException As R_Exception
        loException = New R_Exception
        Try
            If poReturnObject IsNot Nothing Then
                Dim loCLookUpJrnGrp As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL02000DTO

                loCLookUpJrnGrp = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL02000DTO)

                txtJrnGrpCode.Text = loCLookUpJrnGrp.cJrngrpCode.Trim
                txtJrnGrpDesc.Text = loCLookUpJrnGrp.cJrngrpName

                loCLookUpJrnGrp = Nothing
            End If
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Prepares the category lookup. Category type "C" with an empty parent asks for top-level
    ''' categories; the sub-category lookup below uses the same item value with type "S".
    ''' </summary>
    Private Sub btnLookupCategory_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupCategory.R_Before_Open_Form
        Dim loGSL03000 As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO = New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim loException As R_Exception

        loException = New R_Exception

        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm
            btnLookupCategory.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                "_LookupCategory", Nothing, "")
            With loGSL03000
                ._cLookUpSenderFlag = "GSL03000"
                ._cCompanyId = R_GlobalVar.CompId
                ._cCategoryItem = "21"
                ._cCategoryType = "C"
                ._cCategoryParent = ""
                ._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
            End With

            poParameter = loGSL03000
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fills the category code and description from the lookup. Picking a new category does not
    ''' clear the sub-category boxes.
    ''' </summary>
    Private Sub btnLookupCategory_R_Return_LookUp(poReturnObject As Object) Handles btnLookupCategory.R_Return_LookUp
        Dim loException As R_Exception
        loException = New R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                Dim loCLookupCategory As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL03000DTO

                loCLookupCategory = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL03000DTO)

                txtCatCode.Text = loCLookupCategory.cCategoryCode.Trim
                txtCatDesc.Text = loCLookupCategory.cCategoryDesc

                loCLookupCategory = Nothing
            End If
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The sub-category lookup is narrowed by the category currently in txtCatCode, so a category
    ''' should be chosen first. If that box is empty, the parent sent is an empty string, the same
    ''' as the top-level category request.
    ''' </summary>
    Private Sub btnLookupSCategory_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupSCategory.R_Before_Open_Form
        Dim loGSL03000 As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO = New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim loException As R_Exception

        loException = New R_Exception

        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm
            btnLookupSCategory.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                "_LookupSubCategory", Nothing, "")
            With loGSL03000
                ._cLookUpSenderFlag = "GSL03000"
                ._cCompanyId = R_GlobalVar.CompId
                ._cCategoryItem = "21"
                ._cCategoryType = "S"
                ._cCategoryParent = txtCatCode.Text
                ._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
            End With

            poParameter = loGSL03000
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Same copy pattern as the category lookup, but it writes to the sub-category boxes.
    ''' </summary>
    Private Sub btnLookupSCategory_R_Return_LookUp(poReturnObject As Object) Handles btnLookupSCategory.R_Return_LookUp
        Dim loException As R_Exception

        loException = New R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                Dim loCLookupCategory As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL03000DTO

                loCLookupCategory = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL03000DTO)

                txtSCatCode.Text = loCLookupCategory.cCategoryCode.Trim
                txtSCatDesc.Text = loCLookupCategory.cCategoryDesc

                loCLookupCategory = Nothing
            End If
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The first default tax lookup. It shares its sender flag and title with the second tax
    ''' lookup, so both offer the same tax list.
    ''' </summary>
    Private Sub btnLookupDefTax1_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupDefTax1.R_Before_Open_Form
        Dim loGSL04900 As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO = New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim loException As R_Exception

        loException = New R_Exception

        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm
            btnLookupDefTax1.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                "_LookupDefTax", Nothing, "")
            With loGSL04900
                ._cLookUpSenderFlag = "GSL04900"
                ._cCompanyId = R_GlobalVar.CompId
                ._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
            End With

            poParameter = loGSL04900
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Only the trimmed tax code is kept; this form has no box for the tax description.
    ''' </summary>
    Private Sub btnLookupDefTax1_R_Return_LookUp(poReturnObject As Object) Handles btnLookupDefTax1.R_Return_LookUp
        Dim loException As R_Exception
        loException = New R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                Dim loCLookupTax As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL04900DTO

                loCLookupTax = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL04900DTO)

                tbDefTax1.Text = loCLookupTax.cTaxCode.Trim

                loCLookupTax = Nothing
            End If
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Mirrors the first tax lookup and differs only in the button it titles.
    ''' </summary>
    Private Sub btnLookupDefTax2_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupDefTax2.R_Before_Open_Form
        Dim loGSL04900 As RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO = New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO
        Dim loException As R_Exception

        loException = New R_Exception

        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm
            btnLookupDefTax2.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                "_LookupDefTax", Nothing, "")
            With loGSL04900
                ._cLookUpSenderFlag = "GSL04900"
                ._cCompanyId = R_GlobalVar.CompId
                ._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
            End With

            poParameter = loGSL04900
        Catch ex As Exception
            loException.Add(ex)
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Writes to the second tax box, so the two tax codes can be chosen separately from the same
    ''' list.
    ''' </summary>
    Private Sub btnLookupDefTax2_R_Return_LookUp(poReturnObject As Object) Handles btnLookupDefTax2.R_Return_LookUp
        Dim loException As R_Exception
        loException = New R_Exception

        Try
            If poReturnObject IsNot Nothing Then
                Dim loCLookupTax As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL04900DTO

                loCLookupTax = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL04900DTO)

                tbDefTax2.Text = loCLookupTax.cTaxCode.Trim

                loCLookupTax = Nothing
            End If
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' After the import popup closes with OK, reloads the header grid for the current company so
    ''' imported products appear. Any other dialog result leaves the grid as it was.
    ''' </summary>
    Private Sub btnPopupImport_R_After_Open_Form(poPopUpResult As System.Windows.Forms.DialogResult, poPopUpEntityResult As Object) Handles btnPopupImport.R_After_Open_Form
        Dim loEx As New R_Exception
        Dim loGSM04300Dto As GSM04300DTO = New GSM04300DTO
        Try
            If poPopUpResult = System.Windows.Forms.DialogResult.OK Then
                With loGSM04300Dto
                    .cCompanyId = R_GlobalVar.CompId
                End With

                gvHeader.R_RefreshGrid(loGSM04300Dto)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' The import form gets no parameter; only its title is set here.
    ''' </summary>
    Private Sub btnPopupImport_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopupImport.R_Before_Open_Form
        btnPopupImport.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                          "_cTitleImport", Nothing, "")
        poTargetForm = New GSM043001()
    End Sub

    ''' <summary>
    ''' Opens the change viewer for this program, identified by company, the program id "GSM04300"
    ''' and mode 1.
    ''' </summary>
    Private Sub btnPopupChanges_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopupChanges.R_Before_Open_Form
        Dim loEx As New R_Exception
        Dim loGSI00200DTO As New GSI00200Front.GSI00200ServiceRef.GSI00200DTO
        Try
            poTargetForm = New GSI00200Front.GSI00200
            With loGSI00200DTO
                ._cCompanyId = R_GlobalVar.CompId
                ._cProgramId = "GSM04300"
                ._iMode = 1
            End With
            poParameter = loGSI00200DTO

            btnPopupChanges.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                          "_PuChanges", Nothing, "")
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Opens the generic translation form and points it at the product table's id and name columns.
    ''' Code max length 8 and description max length 60 are the field lengths that form enforces for
    ''' these columns.
    ''' </summary>
    Private Sub btnPopupTranslate_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopupTranslate.R_Before_Open_Form
        Dim loEx As R_Exception = New R_Exception
        Dim loGSM05005DTO As New GSM05005Front.GSM05005ServiceRef.GSM05005DTO
        Dim loGsm04300GridHeaderDTO As GSM04300GridHeaderDTO = CType(bsgvHeader.Current, GSM04300GridHeaderDTO)
        Try
            poTargetForm = New GSM05005Front.GSM05005
            With loGSM05005DTO
                ._cTableName = "GSM_PRODUCT"
                ._cCodeFields = "CPRODUCT_ID"
                ._cDescField = "CPRODUCT_NAME"
                ._nCodeMaxLength = 8
                ._nDescMaxLength = 60
            End With
            poParameter = loGSM05005DTO

            btnPopupTranslate.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                               "_PuTranslate", Nothing, "")

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Opens GSM043003 for the product selected in the header grid, passing its company, id and
    ''' name. The current grid row is read before the Try.
    ''' </summary>
    Private Sub btnPopupPRMaster_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopupPRMaster.R_Before_Open_Form
        Dim loEx As R_Exception = New R_Exception
        Dim loGSM04300DTO As New GSM04300RegularServiceRef.GSM04300DTO
        Dim loGsm04300GridHeaderDTO As GSM04300GridHeaderDTO = CType(bsgvHeader.Current, GSM04300GridHeaderDTO)
        Try
            btnPopupPRMaster.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                "_cPRMaster", Nothing, "")
            poTargetForm = New GSM043003
            With loGSM04300DTO
                .cCompanyId = R_GlobalVar.CompId
                .cProductId = loGsm04300GridHeaderDTO.cProductId
                .cProductName = loGsm04300GridHeaderDTO.cProductName
            End With
            poParameter = loGSM04300DTO
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Same as the GSM043003 popup but opens GSM043002, again with the current row's id and name.
    ''' </summary>
    Private Sub btnPopupSRMaster_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopupSRMaster.R_Before_Open_Form
        Dim loEx As R_Exception = New R_Exception
        Dim loGSM04300SRDTO As New GSM04300RegularServiceRef.GSM04300DTO
        Dim loGsm04300GridHeaderDTO As GSM04300GridHeaderDTO = CType(bsgvHeader.Current, GSM04300GridHeaderDTO)
        Try
            btnPopupSRMaster.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                                "_cSRMaster", Nothing, "")
            poTargetForm = New GSM043002
            With loGSM04300SRDTO
                .cCompanyId = R_GlobalVar.CompId
                .cProductId = loGsm04300GridHeaderDTO.cProductId
                .cProductName = loGsm04300GridHeaderDTO.cProductName
            End With
            poParameter = loGSM04300SRDTO
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The print form takes no parameter; it is given only a new instance and a localized title.
    ''' </summary>
    Private Sub btnPopupPrint_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopupPrint.R_Before_Open_Form
        poTargetForm = New GSM043004()
        btnPopupPrint.R_Title = R_Utility.R_GetMessage(GetType(GSM04300FrontResources.Resources_Dummy_Class), _
                                                               "_PuPrint", Nothing, "")
    End Sub

    ''' <summary>
    ''' Reacts only while the header conductor is adding or editing, so the tax controls are not
    ''' changed during browse mode.
    ''' </summary>
    Private Sub cbTaxable_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles cbTaxable.CheckStateChanged
        If conHeader.R_Mode = R_FrontEnd.R_Conductor.e_Mode.EDIT Or conHeader.R_Mode = R_FrontEnd.R_Conductor.e_Mode.ADD Then
            If cbTaxable.Checked = True Then
                tbDefTax1.Enabled = True
                btnLookupDefTax1.Enabled = True
                tbDefTax2.Enabled = True
                btnLookupDefTax2.Enabled = True
            Else
                tbDefTax1.Text = ""
                tbDefTax1.Enabled = False
                btnLookupDefTax1.Enabled = False
                tbDefTax2.Text = ""
                tbDefTax2.Enabled = False
                btnLookupDefTax2.Enabled = False
            End If
        End If
    End Sub

End Class
