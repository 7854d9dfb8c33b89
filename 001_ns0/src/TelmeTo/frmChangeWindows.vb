' Hosts a user control where an icon is chosen. When the control raises ChangeIcon, the form
' applies the icon bytes to each selected folder and then to the settings path, and then closes.
Namespace TelmeTo
Public Class frmChangeWindows
    Private Sub frmChangeWindows_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = AppSettings.MainForm.Icon
        Try
            ' If Paths is empty, First throws and the catch leaves the designer caption unchanged.
            Me.Text = Me.Text & " -» " & FileIO.FileSystem.GetName(UcWindowsIcons1.Paths.First)
        Catch

        End Try
    End Sub
    Private Sub ucWindowsIcons1_ChangeIcon(BytArray As Byte(), Title As String, Info As String, Tip As String) Handles UcWindowsIcons1.ChangeIcon
        For i = 0 To AppSettings.SelectedFolders.Count - 1
            Call ChangeFolderIcon(AppSettings.SelectedFolders(i), BytArray, False, Title, Info, Tip)
        Next
        Call ChangeFolderIcon(AppSettings.SettingsPath, BytArray, True, Title, Info, Tip)
        Me.Close()
    End Sub
    Private Sub ucWindowsIcons1_Close() Handles UcWindowsIcons1.Close
        Me.Close()
    End Sub
End Class
End Namespace
