Imports System.Reflection
Imports System.ServiceModel
Imports AccessButtonBack
Imports R_Client.AccessButtonServiceRef
Imports Telerik.WinControls.UI

''' <summary>
''' The main window: the programs the user may open in the company. Each opens in its own window
''' as &lt;Program&gt;Front.&lt;Program&gt; from &lt;Program&gt;Front.dll, several at once.
''' </summary>
Public Class MainForm
    Inherits RadForm

    ''' <summary>
    ''' Single selection, kept visible with HideSelection off, so the Open button acts on the
    ''' highlighted row even while it has focus.
    ''' </summary>
    Public ReadOnly lvProgram As New ListView With {.View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False, .Dock = DockStyle.Fill}
    Private ReadOnly btnOpen As New RadButton With {.Text = _Msg("_Open"), .Dock = DockStyle.Bottom, .Height = 32}

    Public Sub New()
        Text = String.Format(_Msg("_MainTitle"), R_GlobalVar.CompId, R_GlobalVar.UserId)
        ClientSize = New Size(460, 420)
        StartPosition = FormStartPosition.CenterScreen
        lvProgram.Columns.Add(_Msg("_Program"), 110)
        lvProgram.Columns.Add(_Msg("_ProgramName"), 320)
        Controls.Add(lvProgram)
        Controls.Add(btnOpen)
        ' Activating a row and clicking Open run the same handler.
        AddHandler lvProgram.ItemActivate, AddressOf _OpenSelected
        AddHandler btnOpen.Click, AddressOf _OpenSelected
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Try
            ' A failed load shows its errors and leaves the window open with an empty list.
            R_ShowPrograms()
        Catch ex As R_Exception
            R_RadMessageBox.Show(_ErrorText(ex), Text)
        End Try
    End Sub

    ''' <summary>Lists the programs of the user's menu from the service.</summary>
    Public Sub R_ShowPrograms()
        Dim loEx As New R_Exception
        Dim loSvc As AccessButtonServiceClient = Nothing

        ' Cleared first, so calling this again replaces the list rather than appending to it.
        lvProgram.Items.Clear()
        Try
            ' Uses the streaming binding. "AccessButtonService.svc" is appended to the configured
            ' service URL.
            loSvc = R_ServiceClientWrapper.R_GetServiceClient(Of IAccessButtonService, AccessButtonServiceClient)(e_ServiceClientType.StreamingService, "AccessButtonService.svc")
            ' The reply body is read as Byte() chunks, and R_CombineData joins them back into
            ' ProgramDTO objects.
            For Each loProgram As ProgramDTO In R_Utility.R_CombineData(Of ProgramDTO)(R_StreamUtility(Of Byte()).ReadFromMessage(loSvc.getProgramList()))
                ' The row's Tag keeps the DTO, which _OpenSelected passes to R_OpenProgram.
                lvProgram.Items.Add(New ListViewItem({loProgram.CPROGRAM_ID, loProgram.CPROGRAM_NAME}) With {.Tag = loProgram})
            Next
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is aborted in every case, and skipped when creating it failed.
            loSvc?.Abort()
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub _OpenSelected(sender As Object, e As EventArgs)
        ' Does nothing when no row is selected.
        If lvProgram.SelectedItems.Count = 0 Then Exit Sub
        Try
            R_OpenProgram(CType(lvProgram.SelectedItems(0).Tag, ProgramDTO))
        Catch ex As Exception
            R_RadMessageBox.Show(ex.Message, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the program's form by reflection and shows it in its own window, without an owner,
    ''' so that R_FormBase takes it as the running program.
    ''' </summary>
    Public Function R_OpenProgram(poProgram As ProgramDTO) As R_FormBase
        ' Example: program "AB001" loads assembly "AB001Front" and creates type
        ' "AB001Front.AB001".
        Dim lcPart As String = poProgram.CPROGRAM_ID & "Front"
        Dim loForm As R_FormBase

        Try
            ' The type name is matched ignoring case. An unknown type yields Nothing, and a type
            ' that is not an R_FormBase makes CType throw.
            loForm = CType(Assembly.Load(lcPart).CreateInstance(lcPart & "." & poProgram.CPROGRAM_ID, True), R_FormBase)
        Catch ex As IO.FileNotFoundException
            loForm = Nothing
        End Try
        If loForm Is Nothing Then Throw New InvalidOperationException(String.Format(_Msg("_NotAvailable"), poProgram.CPROGRAM_ID))
        loForm.Text = poProgram.CPROGRAM_ID & " - " & poProgram.CPROGRAM_NAME
        ' Hands the form the program's button access string from SAM_MENU_PROGRAM.
        loForm._Access = poProgram.CBUTTON_ACCESS
        loForm.StartPosition = FormStartPosition.WindowsDefaultLocation
        ' Show is not modal, so this returns at once and the user can open more programs.
        loForm.Show()
        Return loForm
    End Function
End Class
