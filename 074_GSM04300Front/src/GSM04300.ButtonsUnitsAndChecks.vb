' Handles the form's buttons, unit and conversion text boxes, server queries and one lookup. Each
' server query gets a regular service client, sends a DTO keyed by the global company id, closes
' the client, and collects faults into an R_Exception that is thrown or shown. Shared form fields
' link the handlers: CheckJournalGroup stores VAR_iCheckJournal, and the unit LostFocus handlers
' read it to decide whether the next unit box is enabled. btnCopy sets CopyTo before triggering
' the Add button. The unit LostFocus handlers rebuild the purchase unit combo from whichever of
' the three unit boxes are not blank.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports Telerik.WinControls.UI
Imports System.Collections.Generic
Imports GSM04300Common
Imports GSM04300FrontResources
Imports RHAPSODY_LookUp
Imports RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef
Imports GSM04300Front.GSM04300RegularServiceRef

Partial Public Class GSM04300
    Inherits R_FrontEnd.R_FormBase

#Region "Button"

    ''' <summary>
    ''' Sends the current header's product id and its present active flag to the service, then
    ''' refreshes the grid. Only an active record asks for Yes/No confirmation first. An inactive
    ''' record is sent without asking.
    ''' </summary>
    Private Sub btnDeactivate_Click(sender As Object, e As EventArgs) Handles btnDeactivate.Click
        Dim loEx As New R_Exception
        Dim loGSM04300Client As GSM04300RegularServiceClient
        Dim loData As New GSM04300DTO
        
        ' The client is created before the Try, so a failure while creating it is not caught by
        ' the handlers below.
        loGSM04300Client = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(R_FrontEnd.e_ServiceClientType.RegularService, cRegularService)

        Try
            With loData
                .cCompanyId = R_FrontEnd.R_GlobalVar.CompId
                .cProductId = txtPrdctId.Text
                ' The flag is the record's value before the call. A Current that is not a
                ' GSM04300ConDTO fails this cast inside the Try and ends in the generic Catch.
                .lActiveFlag = CType(bsconHeader.Current, GSM04300ConDTO).lActiveFlag
            End With

            If CType(bsconHeader.Current, GSM04300ConDTO).lActiveFlag = True Then
                Dim msgres As Integer = R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_confirmation1"), R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_confirmation"), System.Windows.Forms.MessageBoxButtons.YesNo)
                If msgres = Windows.Forms.DialogResult.Yes Then
                    loGSM04300Client.Deactivate(loData)
                    loGSM04300Client.Close()
                    Me.gvHeader.R_RefreshGrid(loData)
                Else
                    ' Returning inside the Try still runs Finally, which closes the client that
                    ' was never used.
                    Return
                End If
            Else
                loGSM04300Client.Deactivate(loData)
                loGSM04300Client.Close()
                Me.gvHeader.R_RefreshGrid(loData)
            End If

        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            ' A service fault carries its own list of exceptions, and all of them are merged so
            ' each one is reported.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' This closes the client when an error skipped the explicit Close. The state check
            ' avoids closing it a second time.
            If Not loGSM04300Client Is Nothing Then
                If loGSM04300Client.State <> CommunicationState.Closed Then
                    loGSM04300Client.Close()
                End If
                loGSM04300Client = Nothing
            End If
        End Try
        ' Errors are passed back up to the caller here, while btnCopy shows its errors on the
        ' form.
        If loEx.Haserror = True Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Converts the bound header into a GSM04300CopyDTO held in CopyTo, clicks Add, then checks the
    ''' journal group of the copied product.
    ''' </summary>
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Dim loEx As New R_Exception
        Dim loCopy As GSM04300ConDTO
        ' The cast runs before the Try and before the Nothing test below. Casting Nothing gives
        ' Nothing, so an empty source just skips the copy.
        loCopy = CType(bsconHeader.DataSource, GSM04300ConDTO)

        Try
            If bsconHeader.DataSource IsNot Nothing Then
                CopyTo = R_Utility.R_ConvertObjectToObject(Of GSM04300ConDTO, GSM04300CopyDTO)(loCopy)
                ' PerformClick runs the Add handler right away. The control states set by
                ' CheckJournalGroup on the next line therefore come after anything that handler
                ' sets.
                Me.btnAdd.PerformClick()

                Me.CheckJournalGroup(CopyTo.cProductId)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors are shown on the form and not thrown.
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

#End Region

#Region "TEXTBOX"

    ''' <summary>
    ''' Works only in EDIT or ADD mode. It rebuilds the purchase unit list from the non-blank unit
    ''' boxes, and each code stays tied to its box even when there are gaps. For example, unit1
    ''' "PCS", unit2 blank and unit3 "BOX" give [(1, PCS), (3, BOX)].
    ''' </summary>
    Private Sub txtUnit1_LostFocus(sender As Object, e As EventArgs) Handles txtUnit1.LostFocus
        Dim llcondition As Boolean = False
        Dim loComboBox As GSM04300ComboBoxDTO
        Dim llComboBox As New List(Of GSM04300ComboBoxDTO)

        llcondition = If(Me.conHeader.R_Mode = R_Conductor.e_Mode.EDIT Or Me.conHeader.R_Mode = R_Conductor.e_Mode.ADD, True, False)

        If llcondition = True Then
            ' The old bound list is cleared and the bindings are reset before a new list is built,
            ' so stale units never stay in the combo.
            Me.bsComboBox.Clear()
            Me.bsComboBox.ResetBindings(True)

            If String.IsNullOrWhiteSpace(Me.txtUnit1.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 1,
                        .cDescription = Me.txtUnit1.Text
                    })
                ' txtUnit2 is enabled only when the last CheckJournalGroup result was 1. When
                ' unit1 is blank, this branch is skipped and txtUnit2 keeps its current state.
                If VAR_iCheckJournal = 1 Then
                    Me.txtUnit2.Enabled = True
                Else
                    Me.txtUnit2.Enabled = False
                End If
            End If

            If String.IsNullOrWhiteSpace(Me.txtUnit2.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 2,
                        .cDescription = Me.txtUnit2.Text
                    })
            End If

            If String.IsNullOrWhiteSpace(Me.txtUnit3.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 3,
                        .cDescription = Me.txtUnit3.Text
                    })
            End If

            ' The same list instance feeds both the binding source and the combo directly. The
            ' final ResetBindings makes the bound controls pick up the new contents.
            bsComboBox.DataSource = llComboBox
            Me.cmbPrchseUnit.DataSource = llComboBox
            Me.bsComboBox.ResetBindings(False)
        End If
    End Sub

    ''' <summary>
    ''' Copies the unit1 text into the related text boxes and labels while the conductor mode is
    ''' neither NORMAL nor -1, so they follow each keystroke.
    ''' </summary>
    Private Sub txtUnit1_TextChanged(sender As Object, e As EventArgs) Handles txtUnit1.TextChanged
        Dim loEx As New R_Exception
        Try
            If Not Me.conHeader.R_Mode = R_Conductor.e_Mode.NORMAL And Not Me.conHeader.R_Mode = -1 Then
                Me.R_RadTextBox11.Text = Me.txtUnit1.Text
                Me.R_RadTextBox15.Text = Me.txtUnit1.Text
                Me.R_RadLabel22.Text = Me.txtUnit1.Text
                Me.R_RadLabel23.Text = Me.txtUnit1.Text
                Me.R_RadLabel24.Text = Me.txtUnit1.Text
                Me.R_RadLabel32.Text = Me.txtUnit1.Text
                Me.R_RadLabel37.Text = Me.txtUnit1.Text
                Me.R_RadLabel42.Text = Me.txtUnit1.Text
                Me.R_RadLabel44.Text = Me.txtUnit1.Text
                Me.R_RadLabel47.Text = Me.txtUnit1.Text
                Me.R_RadLabel48.Text = Me.txtUnit1.Text
            End If


        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Any error caught above is thrown to the caller, not shown on the form.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Builds the same list as txtUnit1_LostFocus. When unit2 is not blank, a journal result of 1
    ''' enables txtUnit3 and txtConversion2. Any other result only disables txtUnit3 and leaves
    ''' txtConversion2 as it was.
    ''' </summary>
    Private Sub txtUnit2_LostFocus(sender As Object, e As EventArgs) Handles txtUnit2.LostFocus
        Dim llcondition As Boolean = False
        Dim loComboBox As GSM04300ComboBoxDTO
        Dim llComboBox As New List(Of GSM04300ComboBoxDTO)

        llcondition = If(Me.conHeader.R_Mode = R_Conductor.e_Mode.EDIT Or Me.conHeader.R_Mode = R_Conductor.e_Mode.ADD, True, False)

        If llcondition = True Then
            Me.bsComboBox.Clear()
            Me.bsComboBox.ResetBindings(True)

            If String.IsNullOrWhiteSpace(Me.txtUnit1.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 1,
                        .cDescription = Me.txtUnit1.Text
                    })
            End If

            If String.IsNullOrWhiteSpace(Me.txtUnit2.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 2,
                        .cDescription = Me.txtUnit2.Text
                    })
                If VAR_iCheckJournal = 1 Then
                    Me.txtUnit3.Enabled = True
                    Me.txtConversion2.Enabled = True
                Else
                    Me.txtUnit3.Enabled = False
                End If
            End If

            If String.IsNullOrWhiteSpace(Me.txtUnit3.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 3,
                        .cDescription = Me.txtUnit3.Text
                    })
            End If

            bsComboBox.DataSource = llComboBox
            Me.cmbPrchseUnit.DataSource = llComboBox
            Me.bsComboBox.ResetBindings(False)

        End If
    End Sub

    ''' <summary>
    ''' Only rebuilds the purchase unit list. Leaving the last unit box changes no enabled states.
    ''' </summary>
    Private Sub txtUnit3_LostFocus(sender As Object, e As EventArgs) Handles txtUnit3.LostFocus
        Dim llcondition As Boolean = False
        Dim loComboBox As GSM04300ComboBoxDTO
        Dim llComboBox As New List(Of GSM04300ComboBoxDTO)

        llcondition = If(Me.conHeader.R_Mode = R_Conductor.e_Mode.EDIT Or Me.conHeader.R_Mode = R_Conductor.e_Mode.ADD, True, False)

        If llcondition = True Then
            Me.bsComboBox.Clear()
            Me.bsComboBox.ResetBindings(True)

            If String.IsNullOrWhiteSpace(Me.txtUnit1.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 1,
                        .cDescription = Me.txtUnit1.Text
                    })
            End If

            If String.IsNullOrWhiteSpace(Me.txtUnit2.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 2,
                        .cDescription = Me.txtUnit2.Text
                    })
            End If

            If String.IsNullOrWhiteSpace(Me.txtUnit3.Text) = False Then
                llComboBox.Add(New GSM04300ComboBoxDTO With {
                        .iCode = 3,
                        .cDescription = Me.txtUnit3.Text
                    })
            End If

            bsComboBox.DataSource = llComboBox
            Me.cmbPrchseUnit.DataSource = llComboBox
            Me.bsComboBox.ResetBindings(False)

        End If
    End Sub

    ''' <summary>
    ''' In EDIT or ADD mode, unit2 and conversion2 are enabled when conversion1 has a value or unit1
    ''' is not blank, and disabled otherwise. txtUnit1_LostFocus also sets txtUnit2 using the
    ''' journal result, so whichever handler runs last decides its state.
    ''' </summary>
    Private Sub txtConversion1_LostFocus(sender As Object, e As EventArgs) Handles txtConversion1.LostFocus
        Dim loEx As New R_Exception
        Try
            If Me.conHeader.R_Mode = R_Conductor.e_Mode.EDIT Or Me.conHeader.R_Mode = R_Conductor.e_Mode.ADD Then
                If Me.txtConversion1.Value <> Nothing Or String.IsNullOrWhiteSpace(Me.txtUnit1.Text) = False Then      'Change 1
                    Me.txtUnit2.Enabled = True
                    Me.txtConversion2.Enabled = True
                Else
                    Me.txtUnit2.Enabled = False
                    Me.txtConversion2.Enabled = False
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub txtConversion2_LostFocus(sender As Object, e As EventArgs) Handles txtConversion2.LostFocus
        Dim loEx As New R_Exception
        Try
            If Me.conHeader.R_Mode = R_Conductor.e_Mode.EDIT Or Me.conHeader.R_Mode = R_Conductor.e_Mode.ADD Then
                ' Either a conversion2 value or a non-blank unit2 is enough to enable unit3.
                ' Unlike txtConversion1, this handler never touches the conversion boxes.
                If Me.txtConversion2.Value <> Nothing Or String.IsNullOrWhiteSpace(Me.txtUnit2.Text) = False Then      'Change 3
                    Me.txtUnit3.Enabled = True
                Else
                    Me.txtUnit3.Enabled = False
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors are shown on the form here, while txtConversion1 throws them.
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

#End Region

#Region "Method Using GetQuery"

    ''' <summary>
    ''' Ignores what the caller passes in and queries with a key that holds only the company id. It
    ''' stores the local currency code in Var_Currency and returns the whole DTO. A failure is
    ''' thrown before the Return is reached.
    ''' </summary>
    Public Function GetCurrency(ByVal poEntity As Object) As GSM04300DTO
        Dim loEx As New R_Exception
        Dim loGSM04300Client As GSM04300RegularServiceClient
        Dim loRtn As New GSM04300DTO
        loGSM04300Client = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(R_FrontEnd.e_ServiceClientType.RegularService, cRegularService)

        Dim Keys As New GSM04300DTO

        Try
            With Keys
                .cCompanyId = R_GlobalVar.CompId
            End With
            ' The parameter is ByVal, so replacing it here does not change the caller's variable.
            poEntity = Keys

            loRtn = loGSM04300Client.GetCurrency(poEntity)

            loGSM04300Client.Close()

            ' If the service returned Nothing, this line fails inside the Try and the error is
            ' thrown to the caller.
            Me.Var_Currency = loRtn.CLOCAL_CURRENCY_CODE

        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not loGSM04300Client Is Nothing Then
                If loGSM04300Client.State <> CommunicationState.Closed Then
                    loGSM04300Client.Close()
                End If
                loGSM04300Client = Nothing
            End If
        End Try
        If loEx.Haserror = True Then
            loEx.ThrowExceptionIfErrors()
        End If

        Return loRtn
    End Function

    ''' <summary>
    ''' Sends only the trimmed product id, with no company id. VAR_ENABLE becomes True when no
    ''' record comes back or the record was created by the current company, and False for a record
    ''' from any other company.
    ''' </summary>
    Public Sub CheckEnabledPrdctName(ByVal pcProductId As String)
        Dim loEx As New R_Exception
        Dim loGSM04300Client As GSM04300RegularServiceClient
        Dim loRtn As New GSM04300DTO

        loGSM04300Client = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(R_FrontEnd.e_ServiceClientType.RegularService, cRegularService)

        Dim loTampung As New GSM04300DTO

        Try
            ' A Nothing product id fails on Trim inside the Try, and that error is thrown from the
            ' end of this method.
            loTampung.cProductId = pcProductId.Trim
            loRtn = loGSM04300Client.CheckEnabledPrdctName(loTampung)
            loGSM04300Client.Close()

            If loRtn IsNot Nothing Then
                If loRtn.CCREATED_COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId Then
                    VAR_ENABLE = True
                Else
                    VAR_ENABLE = False
                End If
            Else
                VAR_ENABLE = True
            End If

        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not loGSM04300Client Is Nothing Then
                If loGSM04300Client.State <> CommunicationState.Closed Then
                    loGSM04300Client.Close()
                End If
                loGSM04300Client = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sets VAR_enableCost to True only when the service returns 0; any other count or code sets it
    ''' False. The raw integer is returned as well.
    ''' </summary>
    Public Function CheckEnabledRpclmntCost(ByVal poEntity As Object) As Integer
        Dim loEx As New R_Exception
        Dim loGSM04300Client As GSM04300RegularServiceClient
        Dim loRtn As Integer
        loGSM04300Client = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(R_FrontEnd.e_ServiceClientType.RegularService, cRegularService)

        Dim Keys As New GSM04300DTO

        Try
            With Keys
                .cCompanyId = R_GlobalVar.CompId
                ' poEntity is typed Object, so cProductId is resolved at run time. An object
                ' without that member fails here, and the error goes to the generic Catch.
                .cProductId = poEntity.cProductId
            End With
            poEntity = Keys

            loRtn = loGSM04300Client.CheckEnabledRpclmntCost(poEntity)

            loGSM04300Client.Close()

            If loRtn = 0 Then
                VAR_enableCost = True
            Else
                VAR_enableCost = False
            End If

        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If Not loGSM04300Client Is Nothing Then
                If loGSM04300Client.State <> CommunicationState.Closed Then
                    loGSM04300Client.Close()
                End If
                loGSM04300Client = Nothing
            End If
        End Try
        If loEx.Haserror = True Then
            loEx.ThrowExceptionIfErrors()
        End If

        Return loRtn
    End Function

    ''' <summary>
    ''' Stores the service result in VAR_iCheckJournal and sets control states from it. A result of
    ''' 1 disables the journal group code, its lookup and every unit, conversion and price-3 box
    ''' listed. Any other result enables only the journal group controls, unit1 and conversion1, and
    ''' leaves unit2 and unit3 as the focus handlers set them.
    ''' </summary>
    Public Sub CheckJournalGroup(ByVal pcProductId As String)
        Dim loEx As New R_Exception
        Dim loGSM04300Client As GSM04300RegularServiceClient
        loGSM04300Client = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM04300RegularService, GSM04300RegularServiceClient)(R_FrontEnd.e_ServiceClientType.RegularService, cRegularService)

        Dim loData As New GSM04300DTO

        Try
            With loData
                .cCompanyId = R_GlobalVar.CompId
                .cProductId = pcProductId
            End With

            ' This field stays on the form after the call. The unit LostFocus handlers read it
            ' later, so this method must run before they can give the intended enabled state.
            VAR_iCheckJournal = loGSM04300Client.CheckJournalGroup(loData)

            If VAR_iCheckJournal = 1 Then
                Me.txtJrnGrpCode.Enabled = False
                Me.btnLookupJrnGrp.Enabled = False

                Me.txtUnit1.Enabled = False
                Me.txtConversion1.Enabled = False
                Me.txtUnit2.Enabled = False
                Me.txtConversion2.Enabled = False
                Me.txtUnit3.Enabled = False
                Me.R_RadTextBox14.Enabled = False       'Conversion 3
                Me.R_RadMaskedEditBox3.Enabled = False  'Price3
            Else
                Me.txtJrnGrpCode.Enabled = True
                Me.btnLookupJrnGrp.Enabled = True

                Me.txtUnit1.Enabled = True
                Me.txtConversion1.Enabled = True
            End If

        Catch ex As FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' There is no explicit Close in the Try, so this Finally is what closes the client
            ' after a successful call too.
            If Not loGSM04300Client Is Nothing Then
                If loGSM04300Client.State <> CommunicationState.Closed Then
                    loGSM04300Client.Close()
                End If
                loGSM04300Client = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub


#End Region

#Region "LookUp Event"

    ''' <summary>
    ''' Opens the product lookup as a LookUpForm. Its title comes from the resources, and its
    ''' HOTEL_PUB_DTO parameter holds a fixed sender flag and the UI culture's two-letter language.
    ''' Both arguments are ByRef, so the caller receives the form and the parameter that are set
    ''' here.
    ''' </summary>
    Private Sub btnLookupPrdct_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookupPrdct.R_Before_Open_Form
        Dim loData As New HOTEL_PUB_DTO
        Dim loEx As New R_Exception

        Try
            poTargetForm = New LookUpForm()
            btnLookupPrdct.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_LookupPrdct")
            loData._cLookUpSenderFlag = "ICL00050"
            loData._cForeignLanguage = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
            poParameter = loData

        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

#End Region

End Class
