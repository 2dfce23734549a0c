' Lets the user pick a document for a property tenant and upload it through the framework's
' attach-file client. Initialisation from the master form stores the property and tenant IDs, the
' Browse button opens the file dialog, and its FileOk handler records the chosen path, file name
' and extension in form fields. Save validates the inputs and then calls uploadReservation, which
' reads those fields, shrinks large images, and sends the bytes along with the IDs and document
' type as key/value parameters to the back-end class.
Imports System.ComponentModel
Imports System.IO
Imports BPM00200Common
Imports R_Common
Imports R_FrontEnd
Imports BPM00200FrontResources


Public Class BPM00201
    Const cService As String = "BPM00200Service/BPM00200Service.svc"
    Const cStreamingService As String = "BPM00200Service/BPM00200StreamingService.svc"
    ''' <summary>
    ''' Read from the global session once, when the form instance is created.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_GlobalVar.CultureUI.TwoLetterISOLanguageName
    Dim VAR_PROPERTY_ID As String = ""
    Dim VAR_TENANT_ID As String = ""
    Dim VAR_GV_LENGTH As String = ""
    Dim _tempRecord As New BPM00200ServiceRef.BPM00200DTO

    ''' <summary>
    ''' Set by ofd_FileOk and read by uploadReservation, so a file must be chosen before uploading.
    ''' </summary>
    Private cfilename As String = ""
    Private cPicturePath As String = ""
    Private cExt As String = ""
    ''' <summary>
    ''' Holds the bytes that are sent: the resized copy for large images, otherwise the original
    ''' file.
    ''' </summary>
    Private loTemp As Byte()

    Private Sub BPM00201_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
        ' Gives the owner form an OK popup result whenever this form closes, whatever the upload
        ' outcome.
        CType(Me.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(Windows.Forms.DialogResult.OK)
    End Sub


    ''' <summary>
    ''' The parameter must be a BPM00200DTO; only its property and tenant IDs are kept for the
    ''' upload parameters.
    ''' </summary>
    Private Sub BPM00201_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim EntityParam As BPM00200ServiceRef.BPM00200DTO
        EntityParam = CType(poParameter, BPM00200ServiceRef.BPM00200DTO)
        txtDoc.Focus()
        VAR_PROPERTY_ID = EntityParam._CPROPERTY_ID
        VAR_TENANT_ID = EntityParam._CTENANT_ID
    End Sub

    Public Sub uploadReservation()
        Dim lcFilePath As String
        Dim lr_UploadPar As R_UploadPar
        Dim lcl_list As New List(Of R_KeyValue)
        Dim lcl_Key_value As New R_KeyValue
        Dim lcl_Cls_Att As New R_ProcessAndUploadClient(Nothing, Nothing, Nothing)
        Dim lo_Ex As New R_Exception

        Dim bytes As Byte() = R_Utility.GetByteFromFile(cPicturePath)

        ' A resized image is written here, in the temporary folder, under the original file name.
        lcFilePath = Path.Combine(R_GlobalVar.TemporaryPath, Path.GetFileName(cPicturePath))

        Try
            ' Lowercased so that an extension such as ".JPG" still matches the image list below.
            cExt = cExt.ToLower()

            If cExt = ".jpeg" Or cExt = ".jpg" Or cExt = ".png" Or cExt = ".bmp" Or cExt = ".gif" Or cExt = ".tif" Then



                ' Images over 1,024,000 bytes are resized. For example, a 1,500,000-byte ".jpg" is
                ' scaled into lcFilePath and that copy is uploaded, while a 2 MB ".pdf" is sent
                ' unchanged.
                If bytes.Length > (1000 * 1024) Then
                    Dim lnIMG As New ImageResizer(1000 * 1024, cPicturePath, lcFilePath)
                    lnIMG.ScaleImage()
                    loTemp = R_Utility.GetByteFromFile(lcFilePath)
                Else
                    loTemp = R_Utility.GetByteFromFile(cPicturePath)
                End If
            Else
                loTemp = R_Utility.GetByteFromFile(cPicturePath)
            End If

            ' The back end receives these keys by name, so each key string must match what it
            ' expects.
            lcl_Key_value.Key = "CPROPERTY_ID"
            lcl_Key_value.Value = VAR_PROPERTY_ID
            lcl_list.Add(lcl_Key_value)

            lcl_Key_value.Key = "CTENANT_ID"
            lcl_Key_value.Value = VAR_TENANT_ID
            lcl_list.Add(lcl_Key_value)

            lcl_Key_value.Key = "CDOCUMENT_TYPE"
            lcl_Key_value.Value = txtDocType.Text
            lcl_list.Add(lcl_Key_value)

            lcl_Key_value.Key = "AttachFile"
            lcl_Key_value.Value = loTemp
            lcl_list.Add(lcl_Key_value)

            lcl_Key_value.Key = "AttachFileName"
            lcl_Key_value.Value = cfilename
            lcl_list.Add(lcl_Key_value)

            lr_UploadPar = New R_UploadPar

            lr_UploadPar.COMPANY_ID = R_GlobalVar.CompId
            lr_UploadPar.USER_ID = R_GlobalVar.UserId

            lr_UploadPar.FilePath = cPicturePath
            lr_UploadPar.File.FileId = System.IO.Path.GetFileNameWithoutExtension(lr_UploadPar.FilePath)
            lr_UploadPar.File.FileDescription = "Description of " + lr_UploadPar.File.FileId.Trim
            lr_UploadPar.File.FileExtension = System.IO.Path.GetExtension(lr_UploadPar.FilePath)
            ' Names the back-end class that receives the upload together with UserParameters.
            lr_UploadPar.ClassName = "BPM00200Back.BPM00200CLS"
            lr_UploadPar.UserParameters = lcl_list
            lcl_Cls_Att.R_AttachFile(lr_UploadPar)

            MsgBox("Upload Success")
        Catch ex As Exception
            ' Any failure is collected and shown after the Try instead of being thrown to the
            ' caller.
            lo_Ex.Add(ex)
        End Try

        If lo_Ex.Haserror Then
            R_DisplayException(lo_Ex)
        End If


    End Sub

    Private Sub ofd_FileOk(sender As Object, e As CancelEventArgs) Handles ofd.FileOk
        Dim lo_Ex As New R_Exception
        Try
            ' Stores the full path, the bare file name and the original extension for
            ' uploadReservation.
            cPicturePath = ofd.FileName
            cfilename = Path.GetFileName(ofd.FileName)
            txtDoc.Text = cPicturePath
            cExt = Path.GetExtension(cPicturePath)
        Catch ex As Exception
            lo_Ex.Add(ex)
        End Try

        If (lo_Ex.Haserror) Then
            R_DisplayException(lo_Ex)
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim lo_Ex As New R_Exception
        Try
            ' Each check adds its own error, so all problems are reported together. Focus only
            ' moves for the first failure, because Haserror is still false until the first error
            ' is added.
            If String.IsNullOrWhiteSpace(txtDocType.Text) Then
                If Not lo_Ex.Haserror Then
                    txtDocType.Focus()
                End If
                lo_Ex.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS009", Nothing, ""))
            End If
            If String.IsNullOrWhiteSpace(txtDoc.Text) Then
                If Not lo_Ex.Haserror Then
                    txtDoc.Focus()
                End If
                lo_Ex.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS010", Nothing, ""))
            End If
            ' An empty path fails this check as well, so PS010 and PS011 are both reported.
            If Not File.Exists(txtDoc.Text) Then
                If Not lo_Ex.Haserror Then
                    txtDoc.Focus()
                End If
                lo_Ex.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS011", Nothing, ""))
            End If

            ' Upload only runs when every check passed.
            If lo_Ex.Haserror Then Exit Try

            uploadReservation()


        Catch ex As Exception
            lo_Ex.Add(ex)
        End Try

        If lo_Ex.Haserror Then
            R_DisplayException(lo_Ex)
        End If
    End Sub

    Private Sub btnBrowes_Click(sender As Object, e As EventArgs) Handles btnBrowes.Click
        Dim lo_Ex As New R_Exception
        Dim lcl_list As New List(Of R_KeyValue)
        Dim lcl_Cls_Kv As New R_KeyValue
        Dim lcl_Cls_Att As New R_ProcessAndUploadClient(Nothing, Nothing, Nothing)

        Try
            ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ofd.Filter = "JPG|*.jpg;*.jpeg|BMP|*.bmp|PDF Files|*.pdf|PNG|*.png|TIFF|*.tif;*.tiff|DOC Files|*.doc;*.docx|Excel Files|*.xls;*.xlsx"
            ' Clears any earlier choice; the selected file is handled by ofd_FileOk.
            ofd.FileName = ""
            ofd.ShowDialog()
        Catch ex As Exception
            lo_Ex.Add(ex)
        End Try

        If (lo_Ex.Haserror) Then
            R_DisplayException(lo_Ex)
        End If
    End Sub
End Class
