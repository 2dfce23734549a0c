' Runs as an installer custom action: Install, Rollback, Uninstall and OnCommitted only defer to
' the base Installer, and Commit does the project's own work. After the base commit, Commit reads
' four flags from the install context parameters and finds R_InstallerHelper.exe beside this
' assembly. It then starts that helper with the install directory and the flags as its command
' line, without waiting for it to finish.
Imports System.ComponentModel
Imports System.Configuration.Install

''' <summary>
''' RunInstaller(True) lets installer tools such as InstallUtil and setup custom actions find and
''' run this class.
''' </summary>
<RunInstaller(True)> _
Public Class RealLauncherInstaller
    Inherits Installer

    Private components As System.ComponentModel.IContainer

    'Installer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Component Designer generated code"

    'Required by the Component Designer
    'Do not modify the following code
    'You can modify it using the Component Designer
    'Do not modify the code with the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub
    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        MyBase.Install(stateSaver)

    End Sub
    Public Overrides Sub Commit(ByVal savedState As IDictionary)

        MyBase.Commit(savedState)

        Dim lcAppPath As String = String.Empty
        Dim lcHelperPath As String = String.Empty
        Dim lcVersion As String = String.Empty
        Dim llAccess As Boolean = False
        Dim llAccess1 As Boolean = False
        Dim llCrpt As Boolean = False
        Dim llCrpt1 As Boolean = False

        Try
            ' The helper is looked for in the same directory as this assembly, and that directory
            ' is also passed to it as the first argument.
            lcAppPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            lcHelperPath = System.IO.Path.Combine(lcAppPath, "R_InstallerHelper.exe")

            ' Each flag becomes True only when its parameter is non-blank and numerically equals
            ' 1: "1" gives CDbl 1, then CBool("1") is True. "0" or a blank value leaves it False.
            ' A non-numeric value makes CDbl throw, and the general handler below reports it
            ' before the helper starts.
            If Not String.IsNullOrWhiteSpace(Context.Parameters("AccessValue")) Then
                If CDbl(Context.Parameters("AccessValue")) = 1 Then
                    llAccess = CBool(Context.Parameters("AccessValue"))
                End If
            End If

            If Not String.IsNullOrWhiteSpace(Context.Parameters("AccessValue1")) Then
                If CDbl(Context.Parameters("AccessValue1")) = 1 Then
                    llAccess1 = CBool(Context.Parameters("AccessValue1"))
                End If
            End If

            If Not String.IsNullOrWhiteSpace(Context.Parameters("CrptValue")) Then
                If CDbl(Context.Parameters("CrptValue")) = 1 Then
                    llCrpt = CBool(Context.Parameters("CrptValue"))
                End If
            End If

            If Not String.IsNullOrWhiteSpace(Context.Parameters("CrptValue1")) Then
                If CDbl(Context.Parameters("CrptValue1")) = 1 Then
                    llCrpt1 = CBool(Context.Parameters("CrptValue1"))
                End If
            End If

            ' The path is quoted so that spaces stay in one argument, and the flags follow as
            ' Boolean text, e.g. "C:\App" True False False True.
            System.Diagnostics.Process.Start(lcHelperPath,
                                             """" + lcAppPath + """ " _
                                             + llAccess.ToString + " " _
                                             + llAccess1.ToString + " " _
                                             + llCrpt.ToString + " " _
                                             + llCrpt1.ToString)

        Catch ex As InstallException
            Throw ex
        Catch ex As Exception
            ' Other errors are only shown in a message box and are not rethrown, so the commit
            ' still completes.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Overrides Sub Rollback(ByVal savedState As System.Collections.IDictionary)
        MyBase.Rollback(savedState)

    End Sub

    Public Overrides Sub Uninstall(ByVal savedState As System.Collections.IDictionary)
        MyBase.Uninstall(savedState)

    End Sub

    Protected Overrides Sub OnCommitted(ByVal savedState As IDictionary)
        MyBase.OnCommitted(savedState)

    End Sub

End Class
