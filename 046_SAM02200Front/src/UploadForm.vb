' Collects a program, a template ID and name, and a .docx file, then hands them back to the popup
' button as a SAM02200DTO. The user ID comes from the master form at init. It is passed to the
' lookup form and stamped into the DTO. Browsing reads the chosen file's bytes into a field, and
' the result handler copies those bytes rather than re-reading the path. Validation can cancel the
' popup when a required value is missing.
Imports R_Common
Imports R_FrontEnd
Imports SAM02200Common
Imports System.ServiceModel
Imports System.IO

Public Class UploadForm
    Dim _CUSERID As String
    ''' <summary>
    ''' Bytes of the file last accepted in the browse dialog. It stays Nothing until a file is
    ''' chosen.
    ''' </summary>
    Dim oDocByte() As Byte

    Private Sub UploadForm_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loResource As New SAM02200FrontResources.Resources_Dummy_Class

        ' The master's parameter is taken as the user ID, so it must be a string-compatible value.
        _CUSERID = poParameter
    End Sub

    Private Sub btnRtnPopup_R_SetPopUpResult(ByRef poEntityResult As Object) Handles btnRtnPopup.R_SetPopUpResult
        Dim loTemplateDTO As SAM02200Front.SAM01400ServiceRef.SAM02200DTO
        loTemplateDTO = New SAM02200Front.SAM01400ServiceRef.SAM02200DTO

        Try
            With loTemplateDTO
                ._CPROGRAM_ID = Me.txtProgramID.Text
                ._CTEMPLATE_ID = Me.txtTemplateID.Text
                ._CTEMPLATE_NAME = Me.txtTemplateName.Text
                ' The timestamp is sent as text on a 24-hour clock with seconds, taken from this
                ' machine's local time.
                ._DDATE = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
                ._CUSER_ID = _CUSERID

                ' These are the bytes read at browse time, so a later change to the file on disk
                ' is not picked up.
                ._OTEMPLATE_DATA = oDocByte
                ._CCOMPANY_ID = R_GlobalVar.CompId
            End With

            poEntityResult = loTemplateDTO

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim loOpenFile As OpenFileDialog = New OpenFileDialog()
        Dim loEx As R_Exception = New R_Exception()

        Try
            With loOpenFile
                .DefaultExt = ".docx"
                .Filter = "Documents|*.docx"
                ' Bytes and path change only on OK, so cancelling the dialog keeps the previous
                ' selection.
                If .ShowDialog() = DialogResult.OK Then
                    oDocByte = R_Utility.GetByteFromFile(.FileName)
                    Me.txtPath.Text = .FileName
                End If

            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    Private Sub btnLookup_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookup.R_Before_Open_Form
        poTargetForm = New LookupForm
        ' The lookup form receives the same user ID this form got from its master.
        poParameter = _CUSERID
    End Sub

    Private Sub btnLookup_R_Return_LookUp(poReturnObject As Object) Handles btnLookup.R_Return_LookUp
        Dim loResult As SAM02200Common.ProgramDTO

        ' The return object is assumed to be a ProgramDTO. Only its ID and name are copied to the
        ' form.
        loResult = poReturnObject

        Me.txtProgramID.Text = loResult.CPROGRAM_ID
        Me.txtProgramName.Text = loResult.CPROGRAM_NAME

        loResult = Nothing
    End Sub

    Private Sub btnRtnPopup_R_ValidationPopUpResult(ByRef plCancel As Boolean, poButton As System.Windows.Forms.DialogResult) Handles btnRtnPopup.R_ValidationPopUpResult
        Dim loEx As New R_Exception

        Try
            ' Only the OK button is checked, so other buttons close without validation.
            If poButton = Windows.Forms.DialogResult.OK Then
                ' The checks run in a fixed order: program, template name, path, file on disk,
                ' then template ID. Only the first failure is reported.
                If String.IsNullOrEmpty(Me.txtProgramID.Text) Then
                    loEx.Add(R_Utility.R_GetError(GetType(SAM02200FrontResources.Resources_Dummy_Class), "PS004", Nothing, ""))
                Else
                    If String.IsNullOrEmpty(Me.txtTemplateName.Text) Then
                        loEx.Add(R_Utility.R_GetError(GetType(SAM02200FrontResources.Resources_Dummy_Class), "PS005", Nothing, ""))
                    Else
                        If String.IsNullOrEmpty(Me.txtPath.Text) Then
                            loEx.Add(R_Utility.R_GetError(GetType(SAM02200FrontResources.Resources_Dummy_Class), "PS006", Nothing, ""))
                        Else
                            If Not File.Exists(Me.txtPath.Text) Then
                                loEx.Add(R_Utility.R_GetError(GetType(SAM02200FrontResources.Resources_Dummy_Class), "PS007", Nothing, ""))
                            Else
                                If String.IsNullOrEmpty(Me.txtTemplateID.Text) Then
                                    loEx.Add(R_Utility.R_GetError(GetType(SAM02200FrontResources.Resources_Dummy_Class), "PS008", Nothing, ""))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            ' Setting plCancel keeps the popup open so the user can correct the input.
            plCancel = True
            R_DisplayException(loEx)
        End If
    End Sub

End Class
