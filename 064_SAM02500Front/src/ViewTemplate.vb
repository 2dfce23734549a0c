' Popup view that shows HTML passed in by its caller inside an editor control. When the master
' initializes it, it creates the editor, docks it in the panel and wraps the parameter in a
' DTOHtml. It waits until the editor's document body exists and then loads the converted HTML.
Imports LiveSwitch.TextControl
Public Class ViewTemplate
    Private _Editor As Editor
    ''' <summary>
    ''' Holds the HTML received from the master until the editor is ready to take it.
    ''' </summary>
    Dim loDTOHtml As New DTOHtml

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub ViewTemplate_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master

        Dim lcSetHTMLContent As String
        Dim loRes As New SAM02500FrontResources.Resources_Dummy_Class

        ''Add Editor : 
        _Editor = New Editor()
        _Editor.TabIndex = 5
        _Editor.Dock = DockStyle.Fill
        pnlEditor.Controls.Add(_Editor)

        With loDTOHtml
            .HtmlText = poParameter
        End With


        ' The editor's Document.Body can still be Nothing right after the control is added. This
        ' loop pumps window messages until the body exists, so the Html assignment below has a
        ' document to go into.
        While _Editor.Document.Body Is Nothing
            Application.DoEvents()
        End While

        ' Editor.FromDTOHtml turns the wrapped text into the HTML string the editor is then given.
        lcSetHTMLContent = _Editor.FromDTOHtml(loDTOHtml)
        _Editor.Html = lcSetHTMLContent

    End Sub

    '==========================================================================================================
    ''' <summary>
    ''' set for return popup
    ''' </summary>
    ''' <param name="poEntityResult"></param>
    Private Sub btnRtnPopup_R_SetPopUpResult(ByRef poEntityResult As Object) Handles btnRtnPopup.R_SetPopUpResult
    End Sub

    Private Function validate() As Boolean
        Return False
    End Function

End Class
