' A popup form for creating or editing an email template in an embedded HTML editor. On opening
' with the EDIT flag, it fetches the template body and its image rows from the streaming service,
' writes each image to a file beside the executable and loads both into the editor. On returning
' the popup result, it validates the ID and description, converts the editor content back to HTML
' plus embedded images, and hands the caller a dictionary holding email data, a save DTO and the
' image file list. On closing, it cancels the close after a failed validation and deletes any
' image files it still tracks.
Imports System.Collections.Generic
Imports System.Linq
Imports R_Common
Imports R_FrontEnd
Imports LiveSwitch.TextControl
Imports System.ServiceModel.Channels
Imports SAM02100Common
Imports SAM02100FrontResources
Imports SAM02100Front.GSM00200StreamingServiceRef

''' <summary>
''' Filled by the parent form; only CFLAG "EDIT" preloads an existing template, and CFLAG is also
''' forwarded as the save flag.
''' </summary>
<Serializable()> _
Public Structure ParameterStructure
    Public CFLAG As String
    Public CCOMPID As String
    Public CUSERID As String
    Public CTEMPLATE_ID As String
    Public CTEMPLATE_DESC As String
End Structure
Public Class ViewTemplate
    Inherits R_FrontEnd.R_FormBase
    Private C_ServiceName As String = "SAM02100Service/SAM02100Service.svc"
    Private C_ServiceNameStream As String = "SAM02100Service/SAM02100StreamingService/SAM02100StreamingService.svc"
    Private _Editor As Editor
    ''' <summary>
    ''' Public and reused, so each popup result overwrites the body and embedded list set by the
    ''' previous one.
    ''' </summary>
    Public goEmailEngineResult As New R_EmailEngineFrontPar
    Dim loDTOHtml As New DTOHtml
    ''' <summary>
    ''' Paths of image files written during init; the closing handler deletes whatever is still
    ''' listed here.
    ''' </summary>
    Private oArrDelImg As ArrayList
    Private oParamParent As ParameterStructure
    ''' <summary>
    ''' Set by validate; False makes the next close attempt cancel once.
    ''' </summary>
    Private glValid As Boolean = True

    Private Sub ViewTemplate_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
        ' Resetting to True after cancelling lets the following close attempt proceed.
        If glValid = False Then
            e.cancel = True
            glValid = True
        End If

        If Not oArrDelImg Is Nothing Then
            For Each item As String In oArrDelImg
                If My.Computer.FileSystem.FileExists(item) Then
                    My.Computer.FileSystem.DeleteFile(item)
                End If
            Next
        End If
    End Sub

    Private Sub ViewTemplate_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim loResx As New Resources_Dummy_Class
        _Editor = New Editor
        _Editor.TabIndex = 5
        _Editor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEditor.Controls.Add(_Editor)

        If TypeOf poParameter Is ParameterStructure Then
            oParamParent = DirectCast(poParameter, ParameterStructure)
            If oParamParent.CFLAG = "EDIT" Then
                txtTemplateID.Enabled = False
                txtTemplateID.Text = oParamParent.CTEMPLATE_ID
                txtDesc.Text = oParamParent.CTEMPLATE_DESC
                'Tampilkan Edit value dari master kedialog ini
                Dim ls As String
                ' Every returned row repeats the template body, and each row may carry one image
                ' in OFILE.
                Dim CariTemplate As List(Of ViewDTO) = getTemplate(New GSM00200ServiceRef.SAM02100DTO With {._CCOMPANY_ID = oParamParent.CCOMPID, ._CTEMPLATE_ID = oParamParent.CTEMPLATE_ID})
                oArrDelImg = New ArrayList
                With loDTOHtml
                    .HtmlText = CariTemplate.FirstOrDefault.CTEMPLATE_BODY

                    For Each Item In CariTemplate
                        If Not Item.OFILE Is Nothing Then
                            ' A row with CFILE_ID "logo.png" is written to "<app
                            ' directory>\logo.png", which also becomes the image source in the
                            ' editor HTML.
                            Dim path As String = My.Application.Info.DirectoryPath & "\" & Item.CFILE_ID
                            Call R_Utility.ConvertByteToFile(path, Item.OFILE)
                            .Images.Add(New DTOImage With {.FileId = Item.CFILE_ID, .FileSrc = path})
                            oArrDelImg.Add(path)
                        End If
                    Next
                End With

                ' The editor's document loads asynchronously; pumping messages until Body exists
                ' keeps the HTML from being applied to a document that is not there yet.
                While _Editor.Document.Body Is Nothing
                    Application.DoEvents()
                End While

                ls = _Editor.FromDTOHtml(loDTOHtml)
                _Editor.Html = ls
            End If
        End If
    End Sub

    Private Sub btnRtnPopup_R_SetPopUpResult(ByRef poEntityResult As Object) Handles btnRtnPopup.R_SetPopUpResult
        'result disini object Dictionary(Of key,object)
        Dim loEx As New R_Exception
        Dim poResult As New Dictionary(Of String, Object)
        Dim oParam As New GSM00200ServiceRef.SAM02100DTO

        Try
            ' On failure validate has already shown the errors and set glValid, so nothing is
            ' returned to the caller.
            If validate() = False Then
                Exit Try
            End If

            Dim lotoDTOHtml As DTOHtml = _Editor.toDTOHtml

            goEmailEngineResult.Message.EMAIL_BODY = lotoDTOHtml.HtmlText
            goEmailEngineResult.Message.FLAG_HTML = True

            If lotoDTOHtml.Images.Count > 0 Then
                goEmailEngineResult.Embeddeds = New List(Of R_EmailEngineFrontFile)
                For Each lobjImage As LiveSwitch.TextControl.DTOImage In lotoDTOHtml.Images
                    ' Id and name are both the trimmed file id, and the extension comes from the
                    ' source path, e.g. "C:\app\logo.png" gives ".png".
                    goEmailEngineResult.Embeddeds.Add(New R_EmailEngineFrontFile With {.FilePath = lobjImage.FileSrc.Trim,
                                                                                        .FileId = lobjImage.FileId.Trim,
                                                                                        .FileName = lobjImage.FileId.Trim,
                                                                                        .FileExtension = IO.Path.GetExtension(lobjImage.FileSrc.Trim)})
                Next
            End If

            With oParam
                ._CCOMPANY_ID = oParamParent.CCOMPID
                ._CTEMPLATE_ID = txtTemplateID.Text
                ._CTEMPLATE_DESC = txtDesc.Text
                ._CTEMPLATE_BODY = goEmailEngineResult.Message.EMAIL_BODY
                ._CFLAGSAVE = oParamParent.CFLAG
            End With

            poResult.Add("Data", goEmailEngineResult)
            poResult.Add("Param", oParam)
            ' The caller receives the tracked image paths under "DeleteFiles".
            poResult.Add("DeleteFiles", oArrDelImg)
            poEntityResult = poResult
            If Not oArrDelImg Is Nothing Then
                ' Replacing the list hands those files to the caller, so the closing handler no
                ' longer deletes them.
                oArrDelImg = New ArrayList
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Function getTemplate(poParam As GSM00200ServiceRef.SAM02100DTO) As List(Of ViewDTO)
        Dim loProxy As SAM02100StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of ISAM02100StreamingService, SAM02100StreamingServiceClient)(e_ServiceClientType.StreamingService, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim oResult As New List(Of ViewDTO)
        Try
            ' The company and template keys travel in the streaming context rather than as call
            ' arguments, so they must be set before getViewTemplate.
            R_Utility.R_SetStreamingContext("cCompId", poParam._CCOMPANY_ID)
            R_Utility.R_SetStreamingContext("cTemplateId", poParam._CTEMPLATE_ID)
            Dim toReplyMessage As Message = loProxy.getViewTemplate()

            ' The reply stream is read as byte chunks and recombined into ViewDTO rows.
            Dim loData As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(toReplyMessage)
            Dim loResult As List(Of ViewDTO) = R_Utility.R_CombineData(Of ViewDTO)(loData)

            For Each loDataResult In loResult
                ' Copying stops at the first Nothing row; later rows are dropped.
                If loDataResult Is Nothing = False Then
                    oResult.Add(New ViewDTO With {.CFILE_ID = loDataResult.CFILE_ID, .CTEMPLATE_BODY = loDataResult.CTEMPLATE_BODY, .OFILE = loDataResult.OFILE})
                Else
                    Exit For
                End If
            Next

            Return oResult
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Reached only after a caught exception, which this rethrows through R_Exception.
        loEx.ThrowExceptionIfErrors()

        Return Nothing
    End Function

    Private Function validate() As Boolean
        Dim loEx As New R_Exception
        ' Both fields are checked before anything is shown, so empty ID and description report
        ' _PS001 and _PS002 together.
        If String.IsNullOrWhiteSpace(txtTemplateID.Text) Then
            loEx.Add("_PS001", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_PS001"))
        End If
        If String.IsNullOrWhiteSpace(txtDesc.Text) Then
            loEx.Add("_PS002", R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_PS002"))
        End If

        If loEx.Haserror Then
            R_DisplayException(loEx)
            glValid = False
            Return False
        Else
            glValid = True
            Return True
        End If

    End Function
End Class
