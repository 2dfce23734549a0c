' Handles three actions on the GSM01000 form. It opens the department list with a key built from
' the current record and the selected property. It generates numbering for that property only if
' the property's numbering has not been used in a transaction. After a detail form closes, it
' checks again to show or hide the Generate button. All service calls use cServiceName and the
' property chosen in cmbProperty.
Imports R_Common
Imports R_FrontEnd
Imports GSM01000Front.GSM01000ServiceRef
Imports GSM01000FrontResources

Partial Public Class GSM01000
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Builds the key for GSM01000DeptList: transaction code and name from the current bsGSM01000
    ''' row, company and user from form fields, and the property from the combo.
    ''' </summary>
    Private Sub btnDeptList_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnDeptList.R_Before_Open_Form
        Dim lcGetKey As New GSM01000DTO
        Dim lcCurrRec As GSM01000ServiceRef.GSM01000DTO = DirectCast(bsGSM01000.Current, GSM01000DTO)

        lcGetKey._cTransactionCode = lcCurrRec._cTransactionCode
        lcGetKey._cTransactionName = lcCurrRec._cTransactionName
        lcGetKey._cCompanyId = Me.lcCompId
        lcGetKey._CPROPERTY_ID = cmbProperty.SelectedValue
        lcGetKey._cUpdateBy = Me.lcUserId

        lcCurrRec = Nothing

        ' Both arguments are ByRef, so the caller receives the new form and its parameter.
        poParameter = lcGetKey
        poTargetForm = New GSM01000DeptList()
    End Sub


    Private Sub gbApproval_Click(sender As Object, e As EventArgs) Handles gbApproval.Click

    End Sub

    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles btnGenerate.Click
        Dim loEx As New R_Exception
        Dim loResult As Boolean
        Dim loClient As GSM01000ServiceClient

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01000Service, GSM01000ServiceClient)(e_ServiceClientType.RegularService, cServiceName)

        Try
            loResult = loClient.NumberingHasUsedInTransaction(cmbProperty.SelectedValue)
            ' Used numbering gives error PS060 and hides the button, so generation is offered only
            ' while the numbering is unused.
            If loResult = True Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS060", Nothing, ""))
                btnGenerate.Visible = False
            Else
                loClient.generateNumbering(cmbProperty.SelectedValue)
                'Show message Generate Successful
                R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_GenerateNumbering", Nothing, ""),
                                     R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "Message", Nothing, ""),
                                     MessageBoxButtons.OK)
                ' Reloads the entity for the current bsGSM01000List row through conGSM01000 after
                ' generating.
                conGSM01000.R_GetEntity(bsGSM01000List.Current)
            End If
        Catch ex As Exception
            ' Service errors are collected in loEx with PS060 and shown by R_DisplayException
            ' instead of being thrown.
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    Private Sub GSM01000_R_Return_From_Detail(poOwnedForm As R_FrontEnd.R_FormBase, pcButtonName As String) Handles Me.R_Return_From_Detail
        Dim loException As New R_Exception
        Try
            Dim loClient As GSM01000ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM01000Service, GSM01000ServiceClient)(e_ServiceClientType.RegularService, cServiceName)
            ' Shows the button only while the numbering is unused; errors are rethrown, not
            ' displayed.
            btnGenerate.Visible = Not loClient.NumberingHasUsedInTransaction(cmbProperty.SelectedValue)
        Catch ex As Exception
            loException.Add(ex)
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

End Class
