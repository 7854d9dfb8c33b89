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
