' Manages a company's document templates through a grid bound to a read-only rich-text viewer.
' Grid events call a function service for get, save and delete, and a streaming service for the
' list and the displayed document. Streamed replies are read as byte chunks, combined into
' SAM02200DTOnon rows and copied into SAM02200DTO rows. Displaying a row loads its template bytes
' into the viewer and caches the result in oDoc, which ending a cell edit puts back. Uploads from
' a popup form go out in slices under one GUID key and are then committed by one final call;
' downloads export the shown document as .docx.
Imports R_Common
Imports R_FrontEnd

Imports SAM02200Common
Imports SAM02200Front.SAM01400StreamingServiceRef
Imports SAM02200Front.SAM01400ServiceRef
Imports System.ServiceModel.Channels
Imports Telerik.WinForms.Documents.Model
Imports Telerik.WinForms.Documents.FormatProviders.OpenXml.Docx
Imports System.IO
Imports SAM02200FrontResources
Imports HelperStreamExtensionLibrary
Imports Telerik.WinControls.UI

Public Class SAM02200
    ''' <summary>
    ''' Relative endpoint of the function service, passed to R_GetServiceClient for get, save,
    ''' delete and the upload calls.
    ''' </summary>
    Private C_ServiceName As String = "SAM02200Service/SAM02200Service.svc"
    ''' <summary>
    ''' Relative endpoint of the streaming service, which returns the template list and a row's
    ''' document as message streams.
    ''' </summary>
    Private C_ServiceNameStream As String = "SAM02200Service/SAM02200StreamingService/SAM02200StreamingService.svc"
    ''' <summary>
    ''' Taken from the global session when the form initializes, then used for streaming context,
    ''' delete keys, saved records and upload keys.
    ''' </summary>
    Private _CUSERID, _CCOMPID As String

    ''' <summary>
    ''' Slice size handed to Slices when splitting an upload: 1024 * 200 = 204,800 bytes.
    ''' </summary>
    Private Const CHUNK_SIZE As Integer = 1024 * 200

    ''' <summary>
    ''' Document built from the last displayed row's template; gvTemplate_CellEndEdit puts it back
    ''' into richText when it is set.
    ''' </summary>
    Private oDoc As RadDocument

    ''' <summary>
    ''' Any error is collected in loEx and rethrown after the Try, so the form's init reports it
    ''' instead of continuing half-set.
    ''' </summary>
    Private Sub SAM02200_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Dim loResource As New Resources_Dummy_Class
        Try
            _CUSERID = R_FrontEnd.R_GlobalVar.UserId
            _CCOMPID = R_FrontEnd.R_GlobalVar.CompId

            ' The empty DTO only stands in as the grid's filter entity;
            ' gvTemplate_R_ServiceGetListRecord never reads it.
            Me.gvTemplate.R_RefreshGrid(New SAM02200Front.SAM01400ServiceRef.SAM02200DTO())

            ' The viewer cannot be edited here; template content changes only through the upload
            ' popup.
            richText.R_ReadOnly = True

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvTemplate_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles gvTemplate.CellEndEdit
        ' Skipped until a row has been displayed, since oDoc stays Nothing before that.
        If Me.oDoc IsNot Nothing Then
            Me.richText.Document = Me.oDoc
        End If
    End Sub
    ''' <summary>
    ''' Runs its work only in Display mode; add and edit modes leave the viewer as it is.
    ''' </summary>
    Private Sub gvTemplate_R_Display(poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode) Handles gvTemplate.R_Display
        Dim loProxy As SAM01400StreamingServiceRef.SAM02200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02200StreamingService, SAM02200StreamingServiceClient)(e_ServiceClientType.Stream, Me.C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim llist As New List(Of SAM02200DTO)
        Try

            If peGridMode = R_eGridMode.Display Then
                ' getRecordDocument takes no arguments, so the company, program and template keys
                ' travel in the streaming context under these names.
                R_Utility.R_SetStreamingContext("CCOMPANY_ID", Me._CCOMPID)
                R_Utility.R_SetStreamingContext("CPROGRAM_ID", DirectCast(Me.bsGvTemplate.Current, SAM02200DTO)._CPROGRAM_ID)
                R_Utility.R_SetStreamingContext("CTEMPLATE_ID", DirectCast(Me.bsGvTemplate.Current, SAM02200DTO)._CTEMPLATE_ID)
                Dim loMsg As Message = loProxy.getRecordDocument()
                ' The reply is read as a sequence of byte arrays and R_CombineData rebuilds the
                ' row list from them.
                Dim loTempResult2 As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loMsg)
                Dim loResult As List(Of SAM02200DTOnon) = R_Utility.R_CombineData(Of SAM02200DTOnon)(loTempResult2)
                ' Copying stops at the first Nothing entry, so any rows after it are dropped.
                For Each item As SAM02200DTOnon In loResult
                    If item IsNot Nothing Then
                        llist.Add(New SAM02200DTO() With {
                        ._CPROGRAM_ID = item.CPROGRAM_ID,
                        ._CPROGRAM_NAME = item.CPROGRAM_NAME,
                        ._CTEMPLATE_NAME = item.CTEMPLATE_NAME,
                        ._CCOMPANY_ID = item.CCOMPANY_ID,
                        ._OTEMPLATE_DATA = item.OTEMPLATE_DATA
                    })
                    Else
                        Exit For
                    End If
                Next
                ' Only the first row's template bytes are shown, even if the service returned
                ' several rows.
                Me.richText.R_SetDocument(llist.FirstOrDefault()._OTEMPLATE_DATA)
                ' Cached so a later cell edit can restore this exact document.
                Me.oDoc = Me.richText.R_GetDocument()
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Stamps company, user and a text timestamp in "yyyy-MM-dd HH:mm:ss" form (24-hour clock) on
    ''' the entity before the grid saves it.
    ''' </summary>
    Private Sub gvTemplate_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode) Handles gvTemplate.R_Saving
        Dim loParam As SAM02200DTO = CType(poEntity, SAM02200DTO)
        loParam._CCOMPANY_ID = Me._CCOMPID
        loParam._CUSER_ID = Me._CUSERID
        loParam._DDATE = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        loParam = Nothing
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes by program ID, company and template ID of the current
    ''' row; errors are shown in place rather than rethrown.
    ''' </summary>
    Private Sub gvTemplate_R_ServiceDelete(ByVal poEntity As Object) Handles gvTemplate.R_ServiceDelete
        Dim loProxy As SAM01400ServiceRef.SAM02200ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02200Service, SAM02200ServiceClient)(e_ServiceClientType.Function, Me.C_ServiceName)
        Dim loEx As New R_Exception
        Try

            Dim ldMsgShow = R_FrontEnd.R_RadMessageBox.Show("Are you sure delete " + DirectCast(bsGvTemplate.Current, SAM02200DTO)._CPROGRAM_ID + " template?", "Delete Confirmation", System.Windows.Forms.MessageBoxButtons.OKCancel)

            ' On Cancel nothing is deleted and the grid is not refreshed.
            If ldMsgShow = DialogResult.OK Then
                Call loProxy.Svc_R_Delete(New SAM02200DTO() With {
                                          ._CPROGRAM_ID = DirectCast(bsGvTemplate.Current, SAM02200DTO)._CPROGRAM_ID,
                                          ._CCOMPANY_ID = Me._CCOMPID,
                                          ._CTEMPLATE_ID = DirectCast(bsGvTemplate.Current, SAM02200DTO)._CTEMPLATE_ID
                                    })
                R_FrontEnd.R_RadMessageBox.Show("Delete Successfuly!")
                Me.gvTemplate.R_RefreshGrid(New SAM02200Front.SAM01400ServiceRef.SAM02200DTO())
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Builds the grid's list from the streaming service, filtered by the company in the streaming
    ''' context.
    ''' </summary>
    Private Sub gvTemplate_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvTemplate.R_ServiceGetListRecord

        Dim loProxy As SAM01400StreamingServiceRef.SAM02200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02200StreamingService, SAM02200StreamingServiceClient)(e_ServiceClientType.Stream, Me.C_ServiceNameStream)
        Dim lEx As New R_Exception
        Dim llist As New List(Of SAM02200DTO)
            Try

                ' The list call reads the company from the key "CCOMPID", while the record call
                ' uses "CCOMPANY_ID"; each must match what its service method reads.
                R_Utility.R_SetStreamingContext("CCOMPID", Me._CCOMPID)
                Dim loMsg As Message = loProxy.getTemplateList()
                Dim loTempResult2 As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loMsg)
                Dim loResult As List(Of SAM02200DTOnon) = R_Utility.R_CombineData(Of SAM02200DTOnon)(loTempResult2)
                ' As in the display handler, the first Nothing entry ends the copy.
                For Each item As SAM02200DTOnon In loResult
                    If item IsNot Nothing Then
                        llist.Add(New SAM02200DTO() With {
                        ._CPROGRAM_ID = item.CPROGRAM_ID,
                        ._CPROGRAM_NAME = item.CPROGRAM_NAME,
                        ._CTEMPLATE_NAME = item.CTEMPLATE_NAME,
                        ._CUPDATE_BY = item.CUPDATE_BY,
                        ._DUPDATE_DATE = item.DUPDATE_DATE,
                        ._CCREATE_BY = item.CCREATE_BY,
                        ._DCREATE_DATE = item.DCREATE_DATE,
                        ._CCOMPANY_ID = item.CCOMPANY_ID,
                        ._CTEMPLATE_ID = item.CTEMPLATE_ID
                    })
                    Else
                        Exit For
                    End If
                Next

                ' Assigned only on success; on failure the result keeps its incoming value and the
                ' error is rethrown below.
                poListEntityResult = llist
            Catch ex As Exception
                lEx.Add(ex)
            End Try


            lEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fetches one record by the given entity; any failure is replaced by resource message PS001,
    ''' so the original exception is not passed on.
    ''' </summary>
    Private Sub gvTemplate_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles gvTemplate.R_ServiceGetRecord
        Dim loProxy As SAM01400ServiceRef.SAM02200ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02200Service, SAM02200ServiceClient)(e_ServiceClientType.Function, Me.C_ServiceName)
        Dim loEx As New R_Exception
        Dim loResult As New SAM02200DTO
        Try
            loResult = loProxy.Svc_R_GetRecord(DirectCast(poEntity, SAM02200DTO))
            poEntityResult = loResult
        Catch ex As Exception
            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS001"))
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sends the entity together with the grid mode, and the service's returned entity becomes the
    ''' grid's result.
    ''' </summary>
    Private Sub gvTemplate_R_ServiceSave(ByVal poEntity As Object, ByVal peGridMode As R_FrontEnd.R_eGridMode, ByRef poEntityResult As Object) Handles gvTemplate.R_ServiceSave
        Dim loProxy As SAM01400ServiceRef.SAM02200ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02200Service, SAM02200ServiceClient)(e_ServiceClientType.Function, Me.C_ServiceName)
        Dim loEx As New R_Exception
        Try
            poEntityResult = loProxy.Svc_R_Save(CType(poEntity, SAM02200DTO), peGridMode)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub btnUpload_R_After_Open_Form(poPopUpResult As DialogResult, poPopUpEntityResult As Object) Handles btnUpload.R_After_Open_Form
        Dim loEx As New R_Exception
        Try
            ' Only an OK popup saves; the popup's entity result must be a SAM02200DTO, which
            ' saveTemplate takes.
            If poPopUpResult = DialogResult.OK Then
                saveTemplate(poPopUpEntityResult)
                MsgBox(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS002"))
                Me.gvTemplate.R_RefreshGrid(New SAM02200Front.SAM01400ServiceRef.SAM02200DTO())
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()

    End Sub

    Private Sub btnUpload_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnUpload.R_Before_Open_Form
        ' The popup receives the current user ID as its parameter.
        poTargetForm = New UploadForm()
        poParameter = Me._CUSERID
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        ExportToDocx(richText.Document)
    End Sub

    ''' <summary>
    ''' Lets the user pick a .docx path, prefilled with the current template's name, and writes the
    ''' document there with the Telerik DOCX provider.
    ''' </summary>
    Public Sub ExportToDocx(document As RadDocument)
        Dim provider As New DocxFormatProvider()
        Dim dialog As New SaveFileDialog()
        dialog.DefaultExt = ".docx"
        dialog.Filter = "Documents|*.docx"
        If bsGvTemplate.Current IsNot Nothing Then
            dialog.FileName = DirectCast(bsGvTemplate.Current, SAM02200DTO)._CTEMPLATE_NAME
        End If

        ' Nothing is written unless the dialog returns OK; the Using block closes the file stream
        ' after export.
        If dialog.ShowDialog() = DialogResult.OK Then
            Using EXPORTstream As Stream = dialog.OpenFile()
                provider.Export(document, EXPORTstream)
                R_FrontEnd.R_RadMessageBox.Show("Download Successfuly!")
            End Using
        End If
    End Sub

    Private Sub richText_DocumentChanged(sender As Object, e As EventArgs) Handles richText.DocumentChanged
        ' After every document swap, fields are shown as their codes rather than their results.
        Me.richText.UpdateAllFields(FieldDisplayMode.Code)
    End Sub

    ''' <summary>
    ''' Same confirm-and-delete flow as gvTemplate_R_ServiceDelete, triggered from a button and
    ''' confirming with resource message PS003.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim loProxy As SAM01400ServiceRef.SAM02200ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02200Service, SAM02200ServiceClient)(e_ServiceClientType.Function, Me.C_ServiceName)
        Dim loEx As New R_Exception
        Try
            Dim ldMsgShow = MsgBox("Are you sure delete " + DirectCast(bsGvTemplate.Current, SAM02200DTO)._CPROGRAM_ID + " template?", MsgBoxStyle.OkCancel, "Delete Confirmation")

            If ldMsgShow = MsgBoxResult.Ok Then
                Call loProxy.Svc_R_Delete(New SAM02200DTO() With {
                                          ._CPROGRAM_ID = DirectCast(bsGvTemplate.Current, SAM02200DTO)._CPROGRAM_ID,
                                          ._CCOMPANY_ID = Me._CCOMPID,
                                          ._CTEMPLATE_ID = DirectCast(bsGvTemplate.Current, SAM02200DTO)._CTEMPLATE_ID
                                    })
                MsgBox(R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "PS003"))
                Me.gvTemplate.R_RefreshGrid(New SAM02200Front.SAM01400ServiceRef.SAM02200DTO())
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
    End Sub

    Private Sub SAM02200_R_LockUnlock(ByVal peLockUnlock As R_FrontEnd.R_eLockUnlock, ByVal poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        ' Reports success without taking any lock, so grid edits are never blocked here.
        plSuccessLockUnlock = True
    End Sub


    ''' <summary>
    ''' Uploads a template in slices: each slice is sent with its sequence number under one shared
    ''' key, then saveData commits the header record carrying that same key.
    ''' </summary>
    Private Sub saveTemplate(ByVal poParam As SAM02200DTO)
        Dim loProxy As SAM01400ServiceRef.SAM02200ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02200Service, SAM02200ServiceClient)(e_ServiceClientType.Function, Me.C_ServiceName)
        Dim loEx As New R_Exception

        Dim laData As New SplitDTO
        Dim llistByteArray As ArrayList
        Dim loReturn As New SaveFileDTO

        Try

            llistByteArray = New ArrayList
            llistByteArray.Clear()

            ' One key, made once, is shared by every slice and by the final record.
            laData._oKey = New SplitKeyDTO
            With laData._oKey
                ._CCOMPANY_ID = _CCOMPID
                ._CUSER_ID = _CUSERID
                ' "N" formats the GUID as 32 hex digits without hyphens.
                ._CKEY_GUID = System.Guid.NewGuid().ToString("N")
            End With

            ' Select with an index pairs each slice with its zero-based position, which becomes
            ' _ISEQ_NO.
            For Each loTempResult2 As Tuple(Of Integer, Byte()) In poParam._OTEMPLATE_DATA.Slices(CHUNK_SIZE, False).Select(Function(x, i) Tuple.Create(i, x))
                llistByteArray.Add(loTempResult2)
            Next

            ' laData is reused, so each call sends only the current slice's sequence number and
            ' bytes under the same key.
            For Each lItem As Tuple(Of Integer, Byte()) In llistByteArray
                With laData
                    ._ISEQ_NO = lItem.Item1
                    ._ODATA = lItem.Item2
                End With
                loProxy.saveSplitData(laData)

            Next


            ' The header record holds the template's identity and the key of the slices already
            ' sent, so it must be saved after the loop.
            With loReturn
                ._CCOMPANY_ID = _CCOMPID
                ._CUSER_ID = _CUSERID
                ._CPROGRAM_ID = poParam._CPROGRAM_ID
                ._CTEMPLATE_NAME = poParam._CTEMPLATE_NAME
                ._CTEMPLATE_ID = poParam._CTEMPLATE_ID
                ._DDATE = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
                ._OKEY = laData._oKey
            End With

            loProxy.saveData(loReturn)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors are rethrown, so the caller's lines after saveTemplate run only when the save
        ' succeeded.
        loEx.ThrowExceptionIfErrors()

    End Sub

    Private Sub conGridGvTemplate_R_SetHasData(plEnable As Boolean) Handles conGridGvTemplate.R_SetHasData
        ' When the grid has no rows, the viewer is cleared with an empty document.
        If Not plEnable Then
            Me.richText.Document = New RadDocument()
        End If
    End Sub
End Class
