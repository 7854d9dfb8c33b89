Namespace TelmeTo
''' <summary>
''' The tray form. It is created before the main window and never shown itself: it holds the tray
''' icon, whose menu opens the main window or ends TelmeTo, and the licence front the main window's
''' licence buttons use.
''' </summary>
Public Class frmNotify
    ''' <summary>
    ''' The licence front (activate, details, deactivate, about, check for update).
    ''' </summary>
    Public mstLicense As New LicenseFront

    ''' <summary>
    ''' Looks for the Explorer menu's Command.mst_cmd twice a second; it runs from the start, as
    ''' this form is never shown.
    ''' </summary>
    Private WithEvents tmrCommand As New System.Windows.Forms.Timer With {.Interval = 500, .Enabled = True}

    Private Sub tmrCommand_Tick(sender As Object, e As EventArgs) Handles tmrCommand.Tick
        ReadCommandFile()
    End Sub

    ''' <summary>
    ''' Picks up Command.mst_cmd, which the Explorer menu (002_WelbeVan) writes into the settings
    ''' folder: the cursor "X;Y" on the first line, then one selected path a line. The paths become
    ''' AppSettings.SelectedFolders, frmSwitchTo opens at the cursor with them, and the file is
    ''' deleted.
    ''' </summary>
    Public Sub ReadCommandFile()
        Dim commandFile As String = AppSettings.SettingsPath & "Command.mst_cmd"
        If Not IO.File.Exists(commandFile) Then Return
        Dim lines() As String
        Try
            lines = IO.File.ReadAllLines(commandFile)
            IO.File.Delete(commandFile)
        Catch ex As IO.IOException
            ' The menu is still writing it; the next tick reads it.
            Return
        End Try
        Dim cursor() As String = lines(0).Split(";"c)
        Dim paths As List(Of String) = lines.Skip(1).Where(Function(l) l <> "").ToList()
        AppSettings.SelectedFolders = paths
        Dim chooser As New frmSwitchTo
        chooser.Paths = paths
        chooser.Location = New Point(CInt(cursor(0)), CInt(cursor(1)))
        chooser.Show()
        chooser.Activate()
    End Sub

    ''' <summary>
    ''' Shows the main window again (closing it only hides it).
    ''' </summary>
    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click, niTray.DoubleClick
        AppSettings.MainForm.Show()
        If AppSettings.MainForm.WindowState = FormWindowState.Minimized Then AppSettings.MainForm.WindowState = FormWindowState.Normal
        AppSettings.MainForm.Activate()
    End Sub

    ''' <summary>
    ''' Ends TelmeTo. The main window cancels every close, so End stops the process; the tray icon
    ''' is taken away first so that none stays behind.
    ''' </summary>
    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        niTray.Visible = False
        End
    End Sub
End Class
End Namespace
