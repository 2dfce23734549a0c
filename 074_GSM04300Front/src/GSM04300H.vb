' Drives the header record of a product maintenance form through its conductor events, talking to
' the regular WCF service for reads, saves and deletes. A fetched record is shaped for display in
' R_Display, which fills derived quantities, formatted dates, prices and unit captions, and
' R_SetHasData rebuilds the purchase-unit combo from that record's units. Before a save,
' R_Validation rejects incomplete input and R_Saving stamps company, user and mode; R_ServiceSave
' then sends the record and clears CopyTo. The handlers share bsconHeader, bsComboBox, CopyTo and
' the enabled state of gvHeader and panelButton, which R_Display turns off in ADD or EDIT and
' R_SetHasData turns back on in NONE or NORMAL.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports GSM04300Front.GSM04300RegularServiceRef
Imports R_FrontEnd.R_Conductor
Imports GSM04300FrontResources
Imports System.Globalization
Imports RHAPSODY_LookUp
Imports GSM04300Common

Partial Public Class GSM04300
    Inherits R_FrontEnd.R_FormBase

#Region "Conductor Behaviour"

    ''' <summary>
    ''' Fills every display-only control from the record; each failure inside is collected and
    ''' thrown once at the end, so controls set before the failing step keep their new values.
    ''' </summary>
    Private Sub conHeader_R_Display(poEntity As Object, peMode As e_Mode) Handles conHeader.R_Display
        Dim loResult As GSM04300ConDTO
        Dim lcl As GSM04300RegularServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(e_ServiceClientType.RegularClient, cRegularService)
        Dim loEx As R_Exception = New R_Exception

        loResult = DirectCast(poEntity, GSM04300ConDTO)

        Try
            If peMode = e_Mode.ADD Then
                If CopyTo IsNot Nothing Then
                    ' When a copy source exists, the converted copy replaces the whole data
                    ' source, so the new record starts from the copied values;
                    ' ResetBindings(False) refreshes the values without rebuilding the binding
                    ' schema.
                    bsconHeader.DataSource = R_Utility.R_ConvertObjectToObject(Of GSM04300CopyDTO, GSM04300ConDTO)(CopyTo)
                    bsconHeader.ResetBindings(False)
                End If

                cbActive.Checked = True
                ' A yield of 100 is the top of the range that R_Validation accepts (above 0, up to
                ' 100).
                txtMEYield.Value = 100
                ' Product name and journal group stay disabled for a new record, and because
                ' R_Validation checks PS002 and PS004 only while these boxes are enabled, those
                ' two checks are skipped in ADD.
                txtPrdctName.Enabled = False
                txtJrnGrpCode.Enabled = False
                btnLookupJrnGrp.Enabled = False
            End If

            ' DirectCast of Nothing gives Nothing, so a missing entity skips all of the display
            ' work below.
            If poEntity IsNot Nothing Then
                If Not String.IsNullOrWhiteSpace(loResult.cProductId) Then
                    With loResult
                        .CCOMPANYID = R_FrontEnd.R_GlobalVar.CompId
                        .CPRODUCTID = loResult.CPRODUCTID
                    End With
                    CheckEnabledRpclmntCost(loResult)
                End If
                R_RadTextBox11.Text = loResult.CUNIT1
                R_RadTextBox15.Text = loResult.CUNIT1
                ' The date and time strings are written back onto the DTO itself, so any control
                ' bound to these fields shows the display format rather than the raw value.
                loResult.CLASTRECALCULATEDATE = Common.setDisplayDateTime(loResult.CLASTRECALCULATEDATE)
                loResult.CCREATEDDATE = Common.setStringFromDateTime(loResult.dCreateDate, DateTimeFormat.DISPLAYFORMAT)
                loResult.cCreatedTime = Common.setStringFromDateTime(loResult.dCreateDate, DateTimeFormat.DISPLAYTIME)
                loResult.CUPDATEDDATE = Common.setStringFromDateTime(loResult.dUpdateDate, DateTimeFormat.DISPLAYFORMAT)
                loResult.cUpdateTime = Common.setStringFromDateTime(loResult.dUpdateDate, DateTimeFormat.DISPLAYTIME)
                ' Derived totals: incoming is quantity ordered plus pre-in, outgoing is reserved
                ' plus pre-out; for example 10 ordered and 5 pre-in show 15 incoming.
                loResult.nIncoming = (loResult.NQTYORDER + loResult.NQTYPREIN)
                loResult.nOutGoing = (loResult.NQTYRESERVE + loResult.NQTYPREOUT)
                R_RadTextBox26.Text = loResult.CPRODUCTID
                R_RadTextBox27.Text = loResult.CPRODUCTNAME
                txtCreatedDate.Text = loResult.CCREATEDDATE
                txtLastUpdtDate.Text = loResult.CUPDATEDDATE
                txtCreatedTime.Text = loResult.cCreatedTime
                txtLastUpdtTime.Text = loResult.cUpdateTime
                ' All quantity captions show the first unit, so the quantities they label are read
                ' in that unit.
                R_RadLabel22.Text = loResult.CUNIT1
                R_RadLabel23.Text = loResult.CUNIT1
                R_RadLabel24.Text = loResult.CUNIT1
                R_RadLabel32.Text = loResult.CUNIT1
                R_RadLabel37.Text = loResult.CUNIT1
                R_RadLabel42.Text = loResult.CUNIT1
                R_RadLabel44.Text = loResult.CUNIT1
                R_RadLabel47.Text = loResult.CUNIT1
                R_RadLabel48.Text = loResult.CUNIT1
                ' IIf evaluates both of its arguments, so setDisplayDateTime runs even for a blank
                ' date; only the chosen result is shown, and a blank date shows an empty label.
                R_RadLabel53.Text = IIf(Not String.IsNullOrWhiteSpace(loResult.cLastPurchaseDate), Common.setDisplayDateTime(loResult.cLastPurchaseDate), "")

                ' A nonzero price is turned into text and parsed back with the current culture,
                ' then formatted with grouping and two decimals in the UI language's culture; for
                ' example 1234.5 becomes 1,234.50 under English rules, while zero shows a plain 0
                ' with no decimals.
                If loResult.nLastPurchasePrice <> 0 Then
                    R_RadLabel54.Text = loResult.nLastPurchasePrice.ToString()
                    R_RadLabel54.Text = String.Format(CultureInfo.GetCultureInfo(R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName), "{0:#,##0.00}", Double.Parse(R_RadLabel54.Text))
                Else
                    R_RadLabel54.Text = "0"
                End If

                R_RadLabel56.Text = IIf(Not String.IsNullOrWhiteSpace(loResult.cLastReceivedDate), Common.setDisplayDateTime(loResult.cLastReceivedDate), "")

                If loResult.nLastReceivedPrice <> 0 Then
                    R_RadLabel57.Text = loResult.nLastReceivedPrice.ToString()
                    R_RadLabel57.Text = String.Format(CultureInfo.GetCultureInfo(R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName), "{0:#,##0.00}", Double.Parse(R_RadLabel57.Text))
                Else
                    R_RadLabel57.Text = "0"
                End If

                R_RadLabel59.Text = IIf(Not String.IsNullOrWhiteSpace(loResult.cLastIssueDate), Common.setDisplayDateTime(loResult.cLastIssueDate), "")

                If loResult.nLastIssueCost <> 0 Then
                    R_RadLabel60.Text = loResult.nLastIssueCost.ToString()
                    R_RadLabel60.Text = String.Format(CultureInfo.GetCultureInfo(R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName), "{0:#,##0.00}", Double.Parse(R_RadLabel60.Text))
                Else
                    R_RadLabel60.Text = "0"
                End If

                R_RadLabel62.Text = IIf(Not String.IsNullOrWhiteSpace(loResult.cLastStakeDate), Common.setDisplayDateTime(loResult.cLastStakeDate), "")
                R_RadLabel63.Text = ""
                R_RadLabel65.Text = IIf(Not String.IsNullOrWhiteSpace(loResult.cLastMoveDate), Common.setDisplayDateTime(loResult.cLastMoveDate), "")
                R_RadLabel66.Text = ""

                ' An active record gets the deactivate caption and an inactive one the activate
                ' caption, so the button always offers the opposite of the current state.
                btnDeactivate.Text = IIf(loResult.lActiveFlag = True, R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_cbtnDeactive"), R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_cbtnActive"))

                DisplayItPhoto(loResult)
            End If

            If peMode = e_Mode.ADD Then
                ' The alias starts as whatever the product name box holds when the new record is
                ' displayed.
                txtPrdctNameAlias.Text = txtPrdctName.Text
                txtUpc.Enabled = False
                btnUpldPhoto.Enabled = False
            End If

            If peMode = e_Mode.EDIT Then
                ' The journal-group check uses the record currently bound to bsconHeader, not the
                ' entity passed in.
                CheckJournalGroup(DirectCast(bsconHeader.Current, GSM04300ConDTO).cProductId)
            End If

            ' Grid and button panel stay locked while a record is being added or edited;
            ' R_SetHasData unlocks them once the mode returns to NONE or NORMAL.
            If peMode = e_Mode.ADD Or peMode = e_Mode.EDIT Then
                gvHeader.Enabled = False
                panelButton.Enabled = False
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Stamps the record in place before it is sent: any mode other than ADD is sent as MODIFY, and
    ''' company and user always come from the global session values.
    ''' </summary>
    Private Sub conHeader_R_Saving(ByRef poEntity As Object, peMode As e_Mode) Handles conHeader.R_Saving
        Dim Loex As New R_Exception
        Dim loData As GSM04300ConDTO
        Dim lcErrProduct As String

        loData = DirectCast(poEntity, GSM04300ConDTO)

        lcErrProduct = ""

        Try
            With loData
                .CCOMPANYID = R_FrontEnd.R_GlobalVar.CompId
                .CMODE = IIf(peMode = e_Mode.ADD, "ADD", "MODIFY")
                .cUserId = R_FrontEnd.R_GlobalVar.UserId
            End With
        Catch ex As Exception
            Loex.Add(ex)
        End Try

        If Loex.Haserror Then
            Loex.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the product highlighted in the header grid: the product id is taken from
    ''' bsgvHeader.Current, overriding whatever id the entity held.
    ''' </summary>
    Private Sub conHeader_R_ServiceDelete(poEntity As Object) Handles conHeader.R_ServiceDelete
        Dim lcl As GSM04300RegularServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(e_ServiceClientType.RegularClient, cRegularService)
        Dim lcex As R_Exception = New R_Exception
        Dim lcEntity As GSM04300ConDTO
        Dim loCurData As GSM04300GridHeaderDTO

        lcEntity = DirectCast(poEntity, GSM04300ConDTO)
        loCurData = bsgvHeader.Current

        Try
            With lcEntity
                .CCOMPANYID = R_FrontEnd.R_GlobalVar.CompId
                .CPRODUCTID = loCurData.CPRODUCTID
                .cUserId = R_FrontEnd.R_GlobalVar.UserId
            End With

            ' The client is closed right after a successful call; the Finally block closes it
            ' again only when it is still open, which covers the path where the call threw.
            lcl.Svc_R_Delete(lcEntity)
            lcl.Close()
        Catch ex1 As FaultException(Of R_ServiceExceptions)
            lcex.ErrorList.AddRange(ex1.Detail.Exceptions)
        Catch ex2 As FaultException
            lcex.Add(ex2)
        Catch ex3 As Exception
            lcex.Add(ex3)
        Finally
            If lcl IsNot Nothing Then
                If lcl.State <> ServiceModel.CommunicationState.Closed Then
                    lcl.Close()
                End If

                lcl = Nothing
            End If
        End Try

        If lcex.Haserror Then
            lcex.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Builds a request from the grid row's product id and the session company, and returns the
    ''' service's full record; on failure poEntityResult is left untouched and the collected errors
    ''' are thrown.
    ''' </summary>
    Private Sub conHeader_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conHeader.R_ServiceGetRecord
        Dim lcl As GSM04300RegularServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(e_ServiceClientType.RegularClient, cRegularService)
        Dim llBank As New GSM04300ConDTO
        Dim loRecDto As New GSM04300ConDTO
        Dim lcEntity As GSM04300GridHeaderDTO = DirectCast(poEntity, GSM04300GridHeaderDTO)
        Dim lcex As New R_Exception()
        Dim loListCombo As List(Of GSM04300ComboBoxDTO) = New List(Of GSM04300ComboBoxDTO)

        Try
            With loRecDto
                .cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                .CPRODUCTID = lcEntity.cProductId
            End With

            llBank = lcl.Svc_R_GetRecord(loRecDto)
            lcl.Close()
            poEntityResult = llBank
        Catch ex1 As FaultException(Of R_ServiceExceptions)
            lcex.ErrorList.AddRange(ex1.Detail.Exceptions)
        Catch ex2 As FaultException
            lcex.Add(ex2)
        Catch ex3 As Exception
            lcex.Add(ex3)
        Finally
            If lcl IsNot Nothing Then
                If lcl.State <> ServiceModel.CommunicationState.Closed Then
                    lcl.Close()
                End If

                lcl = Nothing
            End If
        End Try

        If lcex.Haserror Then

            lcex.ThrowExceptionIfErrors()
        End If
    End Sub

    Private Sub conHeader_R_ServiceSave(poEntity As Object, peMode As e_Mode, ByRef poEntityResult As Object) Handles conHeader.R_ServiceSave
        Dim lcl As GSM04300RegularServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(e_ServiceClientType.RegularClient, cRegularService)
        Dim lcEntity As GSM04300ConDTO = New GSM04300ConDTO
        Dim lcex As R_Exception = New R_Exception

        Try
            ' The mode is passed to the service with the record, and the record the service
            ' returns becomes the result the conductor displays.
            lcEntity = lcl.Svc_R_Save(DirectCast(poEntity, GSM04300ConDTO), peMode)
            lcl.Close()
            poEntityResult = lcEntity
        Catch ex1 As FaultException(Of R_ServiceExceptions)
            lcex.ErrorList.AddRange(ex1.Detail.Exceptions)
        Catch ex2 As FaultException
            lcex.Add(ex2)
        Catch ex3 As Exception
            lcex.Add(ex3)
        Finally
            If lcl IsNot Nothing Then
                If lcl.State <> ServiceModel.CommunicationState.Closed Then
                    lcl.Close()
                End If

                lcl = Nothing
            End If
        End Try

        ' CopyTo is cleared whether or not the save succeeded, so the next ADD starts blank
        ' instead of reusing the copy.
        CopyTo = Nothing

        If lcex.Haserror Then
            lcex.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form for a new record: taxable defaults to checked, the unit and conversion
    ''' fields are locked, and the purchase-unit combo is emptied.
    ''' </summary>
    Private Sub conHeader_R_SetAdd(plEnable As Boolean) Handles conHeader.R_SetAdd
        cbTaxable.Checked = True

        txtUnit1.Enabled = False
        txtConversion1.Enabled = False
        txtUnit2.Enabled = False
        txtConversion2.Enabled = False
        txtUnit3.Enabled = False
        R_RadTextBox14.Enabled = False
        R_RadMaskedEditBox3.Enabled = False

        ' The selection is cleared before the source is emptied and rebound, leaving no purchase
        ' unit chosen, so R_Validation reports PS007 until one is picked.
        cmbPrchseUnit.SelectedIndex = -1
        bsComboBox.DataSource = Nothing
        bsComboBox.ResetBindings(True)
        cmbPrchseUnit.DataSource = bsComboBox
    End Sub

    Private Sub conHeader_R_SetHasData(plEnable As Boolean) Handles conHeader.R_SetHasData
        Dim loData As GSM04300ConDTO
        Dim lcCodeUnit As GSM04300ComboBoxDTO

        ' Only acts outside ADD and EDIT, so the combo is not rebuilt while the user is changing a
        ' record.
        If Me.conHeader.R_Mode = e_Mode.NONE Or Me.conHeader.R_Mode = e_Mode.NORMAL Then
            loData = bsconHeader.Current
            Dim loListCombo As List(Of GSM04300ComboBoxDTO) = New List(Of GSM04300ComboBoxDTO)

            bsComboBox.Clear()

            ' With no records the combo stays empty, but the grid and panel are still unlocked
            ' below.
            If bsconHeader.Count > 0 Then
                ' Read before the new list is bound: binding it selects the first unit and writes it back.
                Dim liPurchaseUnit As Byte = loData.iPurchaseUnit
                If Not String.IsNullOrWhiteSpace(loData.CUNIT1) Then
                    lcCodeUnit = New GSM04300ComboBoxDTO()
                    ' Codes follow the unit's position, not its place in the list: units PCS,
                    ' blank, BOX give entries 1 for PCS and 3 for BOX, so a stored purchase unit
                    ' keeps pointing at the same unit.
                    lcCodeUnit.iCode = 1
                    lcCodeUnit.cDescription = loData.CUNIT1

                    loListCombo.Add(lcCodeUnit)
                End If

                If Not String.IsNullOrWhiteSpace(loData.CUNIT2) Then
                    lcCodeUnit = New GSM04300ComboBoxDTO()
                    lcCodeUnit.iCode = 2
                    lcCodeUnit.cDescription = loData.CUNIT2

                    loListCombo.Add(lcCodeUnit)
                End If

                If Not String.IsNullOrWhiteSpace(loData.CUNIT3) Then
                    lcCodeUnit = New GSM04300ComboBoxDTO()
                    lcCodeUnit.iCode = 3
                    lcCodeUnit.cDescription = loData.CUNIT3

                    loListCombo.Add(lcCodeUnit)
                End If

                bsComboBox.DataSource = loListCombo

                ' The combo is bound directly to the new list, and the saved code is then applied
                ' to restore the record's purchase unit.
                cmbPrchseUnit.DataSource = loListCombo
                cmbPrchseUnit.SelectedValue = liPurchaseUnit
            End If

            gvHeader.Enabled = True
            panelButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Collects every failed rule instead of stopping at the first, shows them together, and
    ''' cancels the save rather than throwing.
    ''' </summary>
    Private Sub conHeader_R_Validation(poEntity As Object, peMode As e_Mode, ByRef plCancel As Boolean) Handles conHeader.R_Validation
        Dim loEx As New R_Exception()
        Dim loData As GSM04300ConDTO

        loData = DirectCast(poEntity, GSM04300ConDTO)

        Try
            If loData IsNot Nothing Then
                With loData
                    If String.IsNullOrWhiteSpace(.CPRODUCTID) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001"))
                    End If

                    If txtPrdctName.Enabled And String.IsNullOrWhiteSpace(.CPRODUCTNAME) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS002"))
                    End If

                    If String.IsNullOrWhiteSpace(.CPRODUCTNAMEALIAS) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS003"))
                    End If

                    If txtJrnGrpCode.Enabled And String.IsNullOrWhiteSpace(.cJrnGrpCode) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS004"))
                    End If

                    If String.IsNullOrWhiteSpace(.CCATEGORYCODE) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS005"))
                    End If

                    If String.IsNullOrWhiteSpace(.CUNIT1) Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS006"))
                    End If

                    ' The purchase unit is checked through the combo's selection, not the DTO
                    ' field, so a record with no unit chosen in the combo fails here.
                    If cmbPrchseUnit.SelectedValue Is Nothing Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS007"))
                    End If

                    ' Yield must be above 0 and at most 100: 0 and 100.5 fail, 100 passes.
                    If txtMEYield.Value <= 0 Or txtMEYield.Value > 100 Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS008"))
                    End If

                    ' Minimum, maximum and reorder quantities only reject negatives; zero is
                    ' accepted for each.
                    If .NQTYMINIMUM < 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS009"))
                    End If

                    If .NQTYMAXIMUM < 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS010"))
                    End If

                    If .NQTYREORDER < 0 Then
                        loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS011"))
                    End If

                End With
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            Me.R_DisplayException(loEx)
            plCancel = True
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Lets the user pick an image file, stores its bytes as the current record's photo and redraws
    ''' it; cancelling the dialog leaves the record unchanged, and any error is shown instead of
    ''' thrown.
    ''' </summary>
    Private Sub btnUpldPhoto_Click(sender As Object, e As EventArgs) Handles btnUpldPhoto.Click
        Dim loEx As R_Exception
        loEx = New R_Exception

        Try
            OpenFileDialog1.Title = "Select your Image."
            OpenFileDialog1.InitialDirectory = "C:\"
            ' All Files is listed first, so the dialog opens with every file type visible and the
            ' image filters are optional.
            OpenFileDialog1.Filter = "All Files|*.*|Bitmaps|*.bmp|GIFs|*.gif|JPEGs|*.jpg|PNGs|*.png"
            OpenFileDialog1.RestoreDirectory = False

            'Show dialog Box
            Dim lcResult As DialogResult = OpenFileDialog1.ShowDialog
            If lcResult = DialogResult.OK Then
                Dim lcFile As String
                PictureBox1.ImageLocation = OpenFileDialog1.FileName
                lcFile = OpenFileDialog1.FileName

                Dim bytes As Byte() = R_Utility.GetByteFromFile(lcFile)

                ' The bytes go onto the bound record itself, so the photo is sent with the record
                ' on the next save.
                DirectCast(bsconHeader.Current, GSM04300ConDTO).oPhoto = bytes
                DisplayItPhoto(DirectCast(bsconHeader.Current, GSM04300ConDTO))
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror = True Then
            R_DisplayException(loEx)
        End If
    End Sub

End Class
